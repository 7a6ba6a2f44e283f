' Writes parts of a tax return XML document from the form's grid sheets and text boxes.
' GenerateCGDeduction turns the exemption rows of a given sheet into detail elements.
' GenerateScheduleOS writes the whole other-sources schedule, reading amounts from the controls
' declared here and from others in the same class. Both take an XmlTextWriter positioned inside an
' open parent element, and a prefix that is put in front of every element name. Both return with
' the writer at the nesting depth they found it. Amounts pass through Val, so blank input is
' written as 0.
Imports System.IO
Imports System.Xml
Imports System.Xml.XPath
Imports System.Math
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates

Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grid of other-source rows: column 0 holds a label mapped through GetOSSectionCode, column 1
    ''' the amount, and column 2 a free-text description used for rows labelled "Others".
    ''' </summary>
    Friend WithEvents sprOSOther_Sheet1 As FarPoint.Win.Spread.SheetView
    ''' <summary>
    ''' The text boxes below supply schedule totals; each is read with Val when the XML is written,
    ''' so only a leading number counts, e.g. "12a" gives 12 and blank text gives 0.
    ''' </summary>
    Friend WithEvents txtOtherSourceIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtBalanceRaceHorseIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtDeductionSec57RaceHorse As System.Windows.Forms.TextBox
    Friend WithEvents txtReceiptRaceHorse As System.Windows.Forms.TextBox
    Friend WithEvents txtOtherIncomeOthSource As System.Windows.Forms.TextBox
    Friend WithEvents txtIncomeFrmOthSrc As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalSec57 As System.Windows.Forms.TextBox
    Friend WithEvents txtDepreciationSec57 As System.Windows.Forms.TextBox
    Friend WithEvents txtExpensesSec57 As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalOtherSourcesIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtRentalIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtInterestIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtDividendsIncome As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Walks the sheet down to its last non-empty row and writes one ExemptionOrDednUs54Dtls
    ''' element per row, taking the code from column 0 and the amount from column 1.
    ''' </summary>
    Private Sub GenerateCGDeduction(ByVal Spread As FarPoint.Win.Spread.SheetView, ByRef textWriter As System.Xml.XmlTextWriter, ByVal STRVAR As String)
        Dim introw As Integer
        For introw = 0 To Spread.NonEmptyRowCount - 1
            ' A row whose amount cell is blank is skipped whole, so a section code without an
            ' amount produces no element.
            If Spread.Cells(introw, 1).Text <> "" Then
                textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                textWriter.WriteElementString(STRVAR & "ExemptionSecCode", Spread.Cells(introw, 0).Text)
                textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(Spread.Cells(introw, 1).Value))
                textWriter.WriteEndElement()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Element order and nesting here follow the schedule layout, so moving or removing a
    ''' WriteEndElement shifts every later element to a different parent.
    ''' </summary>
    Private Sub GenerateScheduleOS(ByRef textWriter As System.Xml.XmlTextWriter, ByVal STRVAR As String)
        Dim intRow, cnt As Int16
        Dim OthersSection As String
        Dim Flag As Boolean

        textWriter.WriteStartElement(STRVAR & "ScheduleOS")

        ' IncOthThanOwnRaceHorse stays open until after BalanceNoRaceHorse, and ScheduleOS until
        ' the last call in this method.
        textWriter.WriteStartElement(STRVAR & "IncOthThanOwnRaceHorse")
        textWriter.WriteElementString(STRVAR & "DividendGross", Val(txtDividendsIncome.Text))
        textWriter.WriteElementString(STRVAR & "InterestGross", Val(txtInterestIncome.Text))
        textWriter.WriteElementString(STRVAR & "RentFromMachPlantBldgs", Val(txtRentalIncome.Text))

        ' The first row that maps to 5BB is written first among the OthersGrossDtls entries; Exit
        ' For stops the search there, so any later 5BB row is not written.
        Flag = False
        For intRow = 0 To sprOSOther_Sheet1.NonEmptyRowCount - 1
            If GetOSSectionCode(sprOSOther_Sheet1.Cells(intRow, 0).Text) = "5BB" Then
                textWriter.WriteStartElement(STRVAR & "OthersGrossDtls")
                textWriter.WriteElementString(STRVAR & "SourceDescription", GetOSSectionCode(sprOSOther_Sheet1.Cells(intRow, 0).Text))
                textWriter.WriteElementString(STRVAR & "SourceAmount", Val(sprOSOther_Sheet1.Cells(intRow, 1).Value))
                textWriter.WriteEndElement()
                Flag = True
                Exit For
            End If
        Next

        ' When no row maps to 5BB, a 5BB entry with amount 0 is still written, so the output
        ' always starts its details with exactly one 5BB entry.
        If Flag = False Then
            textWriter.WriteStartElement(STRVAR & "OthersGrossDtls")
            textWriter.WriteElementString(STRVAR & "SourceDescription", "5BB")
            textWriter.WriteElementString(STRVAR & "SourceAmount", "0")
            textWriter.WriteEndElement()
        End If

        ' strAY is compared as text, which orders same-format years correctly: "2016-17" sorts
        ' before "2017-18" and skips these entries, while "2018-19" includes them.
        If strAY >= "2017-18" Then
            ' Row cnt of sprOtherGross_Sheet1 supplies the amount for the section picked by cnt,
            ' so that sheet's first seven rows must keep this order, row 0 for 68 through row 6
            ' for 5BBE.
            For cnt = 0 To 6
                Select Case cnt
                    Case 0 : OthersSection = "68"
                    Case 1 : OthersSection = "69"
                    Case 2 : OthersSection = "69A"
                    Case 3 : OthersSection = "69B"
                    Case 4 : OthersSection = "69C"
                    Case 5 : OthersSection = "69D"
                    Case 6 : OthersSection = "5BBE"
                End Select

                textWriter.WriteStartElement(STRVAR & "OthersGrossDtls")
                textWriter.WriteElementString(STRVAR & "SourceDescription", OthersSection)
                textWriter.WriteElementString(STRVAR & "SourceAmount", Val(sprOtherGross_Sheet1.Cells(cnt, 1).Value))
                textWriter.WriteEndElement()
            Next
        End If

        ' Second pass writes every row not mapping to 5BB, in sheet order, after the fixed section
        ' entries.
        For intRow = 0 To sprOSOther_Sheet1.NonEmptyRowCount - 1
            If GetOSSectionCode(sprOSOther_Sheet1.Cells(intRow, 0).Text) <> "5BB" Then
                textWriter.WriteStartElement(STRVAR & "OthersGrossDtls")
                textWriter.WriteElementString(STRVAR & "SourceDescription", GetOSSectionCode(sprOSOther_Sheet1.Cells(intRow, 0).Text))
                ' The test uses the raw cell label, not the mapped code, and the description
                ' element is added only when column 2 has text.
                If sprOSOther_Sheet1.Cells(intRow, 0).Text = "Others" Then
                    If sprOSOther_Sheet1.Cells(intRow, 2).Text <> "" Then
                        textWriter.WriteElementString(STRVAR & "OtherSourceDesc", sprOSOther_Sheet1.Cells(intRow, 2).Text)
                    End If
                End If
                textWriter.WriteElementString(STRVAR & "SourceAmount", Val(sprOSOther_Sheet1.Cells(intRow, 1).Value))
                textWriter.WriteEndElement()
            End If
        Next

        textWriter.WriteElementString(STRVAR & "OthersGross", Val(txtOtherGrossIncome.Text))
        textWriter.WriteElementString(STRVAR & "TotalOSGross", Val(txtTotalOtherSourcesIncome.Text))

        textWriter.WriteStartElement(STRVAR & "IncChargblSplRateOS")
        textWriter.WriteElementString(STRVAR & "WinningFrmLotteries", Val(txtWinningFromLotteries.Text))
        ' The three dividend special-rate elements share the same year gate as the fixed section
        ' entries above.
        If strAY >= "2017-18" Then
            textWriter.WriteElementString(STRVAR & "DividendIncome115BBDA", Val(txtOS115BBDA.Text))
            textWriter.WriteElementString(STRVAR & "DividendIncome115BBE", Val(txtOS115BBE.Text))
            textWriter.WriteElementString(STRVAR & "DividendIncome115BBF", Val(txtOS115BBF.Text))
        End If
        textWriter.WriteElementString(STRVAR & "SecXIIOth", Val(txtOthIncomeUndXIIA.Text))

        ' NonEmptyRowCount - 1 > 0 holds only for two or more non-empty rows, so a single filled
        ' row writes no NRIOsDTAA group, while TotalAmtTaxUsDTAASchOs below is written in every
        ' case.
        If sprOS2_Sheet1.NonEmptyRowCount - 1 > 0 Then
            textWriter.WriteStartElement(STRVAR & "NRIOsDTAA")
            For intRow = 0 To sprOS2_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "NRIDTAADtlsSchOS")
                textWriter.WriteElementString(STRVAR & "CountryName", sprOS2_Sheet1.Cells(intRow, 0).Text)
                textWriter.WriteElementString(STRVAR & "CountryCode", sprOS2_Sheet1.Cells(intRow, 1).Text)
                textWriter.WriteElementString(STRVAR & "DTAAarticle", sprOS2_Sheet1.Cells(intRow, 2).Text)
                textWriter.WriteElementString(STRVAR & "RateUsDTAA", sprOS2_Sheet1.Cells(intRow, 3).Text)
                textWriter.WriteElementString(STRVAR & "TaxRescertifiedFlag", sprOS2_Sheet1.Cells(intRow, 4).Text)
                textWriter.WriteElementString(STRVAR & "ItemNoincl", sprOS2_Sheet1.Cells(intRow, 5).Text)
                textWriter.WriteElementString(STRVAR & "DTAAamt", Val(sprOS2_Sheet1.Cells(intRow, 6).Value))
                textWriter.WriteEndElement()
            Next
            textWriter.WriteEndElement()
        End If

        textWriter.WriteElementString(STRVAR & "TotalAmtTaxUsDTAASchOs", Val(txtDTAA.Text))

        textWriter.WriteElementString(STRVAR & "TotalOSGrossChargblSplRate", Val(txtIncChrgAtSpecialRate.Text))
        ' Closes IncChargblSplRateOS; the normal-rate amount and Deductions that follow are still
        ' inside IncOthThanOwnRaceHorse.
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "GrossAmtChargblNormalRate", Val(txtBalanceOtherSources.Text))

        textWriter.WriteStartElement(STRVAR & "Deductions")
        textWriter.WriteElementString(STRVAR & "Expenses", Val(txtExpensesSec57.Text))
        textWriter.WriteElementString(STRVAR & "Depreciation", Val(txtDepreciationSec57.Text))
        textWriter.WriteElementString(STRVAR & "TotDeductions", Val(txtTotalSec57.Text))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "BalanceNoRaceHorse", Val(txtIncomeFrmOthSrc.Text))
        ' Closes IncOthThanOwnRaceHorse, so TotOthSrcNoRaceHorse and IncFromOwnHorse sit beside it
        ' directly under ScheduleOS.
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "TotOthSrcNoRaceHorse", Val(txtOtherIncomeOthSource.Text))

        textWriter.WriteStartElement(STRVAR & "IncFromOwnHorse")
        textWriter.WriteElementString(STRVAR & "Receipts", Val(txtReceiptRaceHorse.Text))
        textWriter.WriteElementString(STRVAR & "DeductSec57", Val(txtDeductionSec57RaceHorse.Text))
        textWriter.WriteElementString(STRVAR & "BalanceOwnRaceHorse", Val(txtBalanceRaceHorseIncome.Text))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "IncChargeable", Val(txtOtherSourceIncome.Text))
        ' Closes ScheduleOS, returning the writer to the caller's depth.
        textWriter.WriteEndElement()

    End Sub

End Class
