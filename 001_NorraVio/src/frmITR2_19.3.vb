' Builds several schedule sections of an XML document from the form's grid sheets and text boxes,
' writing straight into an XmlTextWriter supplied by the caller. One routine walks the sections in
' a fixed order: foreign-source income grouped by country, the tax relief rows, a foreign-asset
' block fed by ten grids, a spouse block read from fixed cells, and an assets-and-liabilities
' block. Each section is written only when its grid has rows, or when its combo box or totals call
' for it. The caller's open element therefore receives zero or more child sections. The
' foreign-income pass writes markers into column 9 of its grid while it runs and blanks that
' column again before moving on.
Imports System.Data.OleDb
Imports System.Xml
Imports System.IO
Imports MySql.Data.MySqlClient
Imports System.Math
Imports Microsoft.Office.Interop
Imports System.ComponentModel
Partial Public Class frmITR2_19
    Inherits System.Windows.Forms.Form
#Region "Schedule TR"
    ''' <summary>
    ''' Each section is written as balanced start/end pairs, so the caller must already have the
    ''' parent element open and must close it afterwards. STRVAR is prepended as is to every element
    ''' name. Numbers go through Val, which yields 0 for blank or non-numeric text, and the
    ''' resulting Double is then passed to WriteElementString by implicit conversion to String.
    ''' </summary>
    Private Sub GenerateScheduleFSITRFA5A(ByRef textWriter As XmlTextWriter, ByVal STRVAR As String)
        ' The row counters are Short, so they can address grid rows only up to 32767.
        Dim ScheduleFSIRow As Short = 0
        Dim TRRow As Short = 0
        Dim TRFTCTR As Short = 0


        ' The ScheduleFSI wrapper is emitted only when the grid has rows. Its children are one
        ' ScheduleFSIDtls per distinct country, found through the marker scheme below.
        If sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0 Then
            ' This element is opened before the first country block, and every ScheduleFSIDtls
            ' written below nests inside it.
            textWriter.WriteStartElement(STRVAR & "ScheduleFSI")
            ' In the outer pass, a row opens a country block only if it has a country name and no
            ' marker yet. Example: row 0 is (A, Salary, income 100) and row 1 is (A, Other
            ' Sources, income 50). Together they give one block for A, because row 1 is marked
            ' while row 0 is processed and the outer loop then skips it.
            For ScheduleFSIRow = 0 To sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1
                ' These are the per-country running totals. They are reset for every outer row and
                ' written into TotalCountryWise once the four heads have been handled.
                Dim dblFromOutside As Double = 0
                Dim dblTaxPaid As Double = 0
                Dim dblTaxPayble As Double = 0
                Dim dblTaxRelief As Double = 0
                Dim strCountryName As String = ""
                Dim strGrid As String = ""
                Dim strGrid1 As String = ""

                ' Column 9 serves as a scratch marker, not as user data. A row holding any text
                ' there is treated as already consumed and never opens a block.
                strGrid = sprITR2SchdFSI_Sheet1.Cells(ScheduleFSIRow, 9).Text
                If sprITR2SchdFSI_Sheet1.Cells(ScheduleFSIRow, 0).Text <> "" And strGrid = "" Then
                    textWriter.WriteStartElement(STRVAR & "ScheduleFSIDtls")
                    textWriter.WriteElementString(STRVAR & "CountryName", sprITR2SchdFSI_Sheet1.Cells(ScheduleFSIRow, 0).Text)
                    strCountryName = sprITR2SchdFSI_Sheet1.Cells(ScheduleFSIRow, 0).Text
                    textWriter.WriteElementString(STRVAR & "CountryCode", sprITR2SchdFSI_Sheet1.Cells(ScheduleFSIRow, 1).Text)
                    textWriter.WriteElementString(STRVAR & "TaxIdentificationNo", sprITR2SchdFSI_Sheet1.Cells(ScheduleFSIRow, 2).Text)
                    ' The opening row is marked now, so it cannot start a second block even when
                    ' its head is not one of the four searched below.
                    sprITR2SchdFSI_Sheet1.Cells(ScheduleFSIRow, 9).Text = "1"
                    ' IncFlg records whether the search for the current head found a row. It
                    ' decides between writing the real element and writing the all-zero
                    ' placeholder.
                    Dim IncFlg As Integer = 0

                    ' The search begins at the opening row. Any earlier row of the same country
                    ' would have opened the block itself, so matching rows can only lie at or
                    ' below this one.
                    For TRRow = ScheduleFSIRow To sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1
                        strGrid1 = sprITR2SchdFSI_Sheet1.Cells(TRRow, 0).Text
                        ' A match needs both the exact country text and the exact head label. Any
                        ' difference in case or spacing means the row does not match.
                        If strCountryName = strGrid1 And sprITR2SchdFSI_Sheet1.Cells(TRRow, 3).Text = "Salary" Then
                            IncFlg = 1
                            sprITR2SchdFSI_Sheet1.Cells(TRRow, 9).Text = "1"
                            textWriter.WriteStartElement(STRVAR & "IncFromSal")
                            ' Columns 4 to 7 hold the four amounts. Each one is written out and
                            ' also added to the country total, while column 8 is copied as text.
                            textWriter.WriteElementString(STRVAR & "IncFrmOutsideInd", Val(sprITR2SchdFSI_Sheet1.Cells(TRRow, 4).Value))
                            ' Each amount is read twice, once for output and once for the total.
                            ' Both reads go through Val, so the total agrees with the written
                            ' figures.
                            dblFromOutside = dblFromOutside + Val(sprITR2SchdFSI_Sheet1.Cells(TRRow, 4).Value)
                            textWriter.WriteElementString(STRVAR & "TaxPaidOutsideInd", Val(sprITR2SchdFSI_Sheet1.Cells(TRRow, 5).Value))
                            dblTaxPaid = dblTaxPaid + Val(sprITR2SchdFSI_Sheet1.Cells(TRRow, 5).Value)
                            textWriter.WriteElementString(STRVAR & "TaxPayableinInd", Val(sprITR2SchdFSI_Sheet1.Cells(TRRow, 6).Value))
                            dblTaxPayble = dblTaxPayble + Val(sprITR2SchdFSI_Sheet1.Cells(TRRow, 6).Value)
                            textWriter.WriteElementString(STRVAR & "TaxReliefinInd", Val(sprITR2SchdFSI_Sheet1.Cells(TRRow, 7).Value))
                            dblTaxRelief = dblTaxRelief + Val(sprITR2SchdFSI_Sheet1.Cells(TRRow, 7).Value)
                            ' The relief section is copied as plain text with no default, so a
                            ' blank cell produces an empty element.
                            textWriter.WriteElementString(STRVAR & "DTAAReliefUs90or90A", sprITR2SchdFSI_Sheet1.Cells(TRRow, 8).Text)
                            textWriter.WriteEndElement()
                            ' Only the first row for this country and head is taken, because Exit
                            ' For ends the search.
                            Exit For
                        End If
                    Next
                    ' When no row was found, the head is still emitted with zero amounts and an
                    ' empty DTAAReliefUs90or90A. As a result, every country block carries all four
                    ' heads in the order salary, house property, capital gain, other sources.
                    If IncFlg = 0 Then
                        ' The placeholder has the same child elements, in the same order, as a
                        ' matched row, but with literal 0 amounts.
                        textWriter.WriteStartElement(STRVAR & "IncFromSal")
                        textWriter.WriteElementString(STRVAR & "IncFrmOutsideInd", 0)
                        textWriter.WriteElementString(STRVAR & "TaxPaidOutsideInd", 0)
                        textWriter.WriteElementString(STRVAR & "TaxPayableinInd", 0)
                        textWriter.WriteElementString(STRVAR & "TaxReliefinInd", 0)
                        textWriter.WriteElementString(STRVAR & "DTAAReliefUs90or90A", "")
                        textWriter.WriteEndElement()
                    End If
                    ' The flag is reset before each of the later searches, which repeat the same
                    ' pattern for the next head.
                    IncFlg = 0
                    ' This is the same search as above, for the house property head. A matched row
                    ' is marked so that the outer loop skips it.
                    For TRRow = ScheduleFSIRow To sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1
                        strGrid1 = sprITR2SchdFSI_Sheet1.Cells(TRRow, 0).Text
                        If strCountryName = strGrid1 And sprITR2SchdFSI_Sheet1.Cells(TRRow, 3).Text = "House Property" Then
                            IncFlg = 1
                            sprITR2SchdFSI_Sheet1.Cells(TRRow, 9).Text = "1"
                            textWriter.WriteStartElement(STRVAR & "IncFromHP")
                            textWriter.WriteElementString(STRVAR & "IncFrmOutsideInd", Val(sprITR2SchdFSI_Sheet1.Cells(TRRow, 4).Value))
                            dblFromOutside = dblFromOutside + Val(sprITR2SchdFSI_Sheet1.Cells(TRRow, 4).Value)
                            textWriter.WriteElementString(STRVAR & "TaxPaidOutsideInd", Val(sprITR2SchdFSI_Sheet1.Cells(TRRow, 5).Value))
                            dblTaxPaid = dblTaxPaid + Val(sprITR2SchdFSI_Sheet1.Cells(TRRow, 5).Value)
                            textWriter.WriteElementString(STRVAR & "TaxPayableinInd", Val(sprITR2SchdFSI_Sheet1.Cells(TRRow, 6).Value))
                            dblTaxPayble = dblTaxPayble + Val(sprITR2SchdFSI_Sheet1.Cells(TRRow, 6).Value)
                            textWriter.WriteElementString(STRVAR & "TaxReliefinInd", Val(sprITR2SchdFSI_Sheet1.Cells(TRRow, 7).Value))
                            dblTaxRelief = dblTaxRelief + Val(sprITR2SchdFSI_Sheet1.Cells(TRRow, 7).Value)
                            textWriter.WriteElementString(STRVAR & "DTAAReliefUs90or90A", sprITR2SchdFSI_Sheet1.Cells(TRRow, 8).Text)
                            textWriter.WriteEndElement()
                            Exit For
                        End If
                    Next
                    If IncFlg = 0 Then
                        textWriter.WriteStartElement(STRVAR & "IncFromHP")
                        textWriter.WriteElementString(STRVAR & "IncFrmOutsideInd", 0)
                        textWriter.WriteElementString(STRVAR & "TaxPaidOutsideInd", 0)
                        textWriter.WriteElementString(STRVAR & "TaxPayableinInd", 0)
                        textWriter.WriteElementString(STRVAR & "TaxReliefinInd", 0)
                        textWriter.WriteElementString(STRVAR & "DTAAReliefUs90or90A", "")
                        textWriter.WriteEndElement()
                    End If
                    IncFlg = 0
                    ' The capital gain head follows the same pattern; only the element name and
                    ' the head label differ.
                    For TRRow = ScheduleFSIRow To sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1
                        strGrid1 = sprITR2SchdFSI_Sheet1.Cells(TRRow, 0).Text
                        If strCountryName = strGrid1 And sprITR2SchdFSI_Sheet1.Cells(TRRow, 3).Text = "Capital Gain" Then
                            IncFlg = 1
                            sprITR2SchdFSI_Sheet1.Cells(TRRow, 9).Text = "1"
                            textWriter.WriteStartElement(STRVAR & "IncCapGain")
                            textWriter.WriteElementString(STRVAR & "IncFrmOutsideInd", Val(sprITR2SchdFSI_Sheet1.Cells(TRRow, 4).Value))
                            dblFromOutside = dblFromOutside + Val(sprITR2SchdFSI_Sheet1.Cells(TRRow, 4).Value)
                            textWriter.WriteElementString(STRVAR & "TaxPaidOutsideInd", Val(sprITR2SchdFSI_Sheet1.Cells(TRRow, 5).Value))
                            dblTaxPaid = dblTaxPaid + Val(sprITR2SchdFSI_Sheet1.Cells(TRRow, 5).Value)
                            textWriter.WriteElementString(STRVAR & "TaxPayableinInd", Val(sprITR2SchdFSI_Sheet1.Cells(TRRow, 6).Value))
                            dblTaxPayble = dblTaxPayble + Val(sprITR2SchdFSI_Sheet1.Cells(TRRow, 6).Value)
                            textWriter.WriteElementString(STRVAR & "TaxReliefinInd", Val(sprITR2SchdFSI_Sheet1.Cells(TRRow, 7).Value))
                            dblTaxRelief = dblTaxRelief + Val(sprITR2SchdFSI_Sheet1.Cells(TRRow, 7).Value)
                            textWriter.WriteElementString(STRVAR & "DTAAReliefUs90or90A", sprITR2SchdFSI_Sheet1.Cells(TRRow, 8).Text)
                            textWriter.WriteEndElement()
                            Exit For
                        End If
                    Next
                    If IncFlg = 0 Then
                        textWriter.WriteStartElement(STRVAR & "IncCapGain")
                        textWriter.WriteElementString(STRVAR & "IncFrmOutsideInd", 0)
                        textWriter.WriteElementString(STRVAR & "TaxPaidOutsideInd", 0)
                        textWriter.WriteElementString(STRVAR & "TaxPayableinInd", 0)
                        textWriter.WriteElementString(STRVAR & "TaxReliefinInd", 0)
                        textWriter.WriteElementString(STRVAR & "DTAAReliefUs90or90A", "")
                        textWriter.WriteEndElement()
                    End If
                    IncFlg = 0
                    ' The other sources head is searched last. After it, the totals cover exactly
                    ' the rows found for the four heads.
                    For TRRow = ScheduleFSIRow To sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1
                        strGrid1 = sprITR2SchdFSI_Sheet1.Cells(TRRow, 0).Text
                        If strCountryName = strGrid1 And sprITR2SchdFSI_Sheet1.Cells(TRRow, 3).Text = "Other Sources" Then
                            IncFlg = 1
                            sprITR2SchdFSI_Sheet1.Cells(TRRow, 9).Text = "1"
                            textWriter.WriteStartElement(STRVAR & "IncOthSrc")
                            textWriter.WriteElementString(STRVAR & "IncFrmOutsideInd", Val(sprITR2SchdFSI_Sheet1.Cells(TRRow, 4).Value))
                            dblFromOutside = dblFromOutside + Val(sprITR2SchdFSI_Sheet1.Cells(TRRow, 4).Value)
                            textWriter.WriteElementString(STRVAR & "TaxPaidOutsideInd", Val(sprITR2SchdFSI_Sheet1.Cells(TRRow, 5).Value))
                            dblTaxPaid = dblTaxPaid + Val(sprITR2SchdFSI_Sheet1.Cells(TRRow, 5).Value)
                            textWriter.WriteElementString(STRVAR & "TaxPayableinInd", Val(sprITR2SchdFSI_Sheet1.Cells(TRRow, 6).Value))
                            dblTaxPayble = dblTaxPayble + Val(sprITR2SchdFSI_Sheet1.Cells(TRRow, 6).Value)
                            textWriter.WriteElementString(STRVAR & "TaxReliefinInd", Val(sprITR2SchdFSI_Sheet1.Cells(TRRow, 7).Value))
                            dblTaxRelief = dblTaxRelief + Val(sprITR2SchdFSI_Sheet1.Cells(TRRow, 7).Value)
                            textWriter.WriteElementString(STRVAR & "DTAAReliefUs90or90A", sprITR2SchdFSI_Sheet1.Cells(TRRow, 8).Text)
                            textWriter.WriteEndElement()
                            Exit For
                        End If
                    Next
                    If IncFlg = 0 Then
                        textWriter.WriteStartElement(STRVAR & "IncOthSrc")
                        textWriter.WriteElementString(STRVAR & "IncFrmOutsideInd", 0)
                        textWriter.WriteElementString(STRVAR & "TaxPaidOutsideInd", 0)
                        textWriter.WriteElementString(STRVAR & "TaxPayableinInd", 0)
                        textWriter.WriteElementString(STRVAR & "TaxReliefinInd", 0)
                        textWriter.WriteElementString(STRVAR & "DTAAReliefUs90or90A", "")
                        textWriter.WriteEndElement()
                    End If
                    ' These are the sums of what was written for the four heads; placeholders
                    ' contribute nothing. In the example above, IncFrmOutsideInd here is 100 + 0 +
                    ' 0 + 50 = 150. DTAAReliefUs90or90A has no total.
                    textWriter.WriteStartElement(STRVAR & "TotalCountryWise")
                    textWriter.WriteElementString(STRVAR & "IncFrmOutsideInd", dblFromOutside)
                    textWriter.WriteElementString(STRVAR & "TaxPaidOutsideInd", dblTaxPaid)
                    textWriter.WriteElementString(STRVAR & "TaxPayableinInd", dblTaxPayble)
                    textWriter.WriteElementString(STRVAR & "TaxReliefinInd", dblTaxRelief)
                    textWriter.WriteEndElement()
                    ' This line closes ScheduleFSIDtls; the line before it closed
                    ' TotalCountryWise.
                    textWriter.WriteEndElement()
                End If
            Next
            ' This closes the ScheduleFSI wrapper once all country blocks have been written.
            textWriter.WriteEndElement()
        End If
        ' Every marker written above is cleared here, so the next call starts with blank markers.
        ' The loop runs even when ScheduleFSI was not written, and for an empty grid it does
        ' nothing.
        For ScheduleFSIRow = 0 To sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1
            sprITR2SchdFSI_Sheet1.Cells(ScheduleFSIRow, 9).Text = ""
        Next
        ' ScheduleTR1 is written only when the relief grid has rows. Its totals come from text
        ' boxes, not from summing the grid.
        If sprITR2SchdTR_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR & "ScheduleTR1")

            ' One ScheduleTR element is written per row, in grid order. Unlike the FSI pass, no
            ' grouping by country is done.
            For TRRow = 0 To sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "ScheduleTR")
                textWriter.WriteElementString(STRVAR & "CountryName", sprITR2SchdTR_Sheet1.Cells(TRRow, 0).Text)
                textWriter.WriteElementString(STRVAR & "CountryCode", sprITR2SchdTR_Sheet1.Cells(TRRow, 1).Text)
                textWriter.WriteElementString(STRVAR & "TaxIdentificationNo", sprITR2SchdTR_Sheet1.Cells(TRRow, 2).Text)
                ' Amounts go through Val, so blank cells become 0, while the identification fields
                ' are written as text.
                textWriter.WriteElementString(STRVAR & "TaxPaidOutsideIndia", Val(sprITR2SchdTR_Sheet1.Cells(TRRow, 3).Value))
                textWriter.WriteElementString(STRVAR & "TaxReliefOutsideIndia", Val(sprITR2SchdTR_Sheet1.Cells(TRRow, 4).Value))
                ' ReliefClaimedUsSection is optional: it is left out entirely, not written empty,
                ' when the cell is blank.
                If sprITR2SchdTR_Sheet1.Cells(TRRow, 5).Text <> "" Then
                    textWriter.WriteElementString(STRVAR & "ReliefClaimedUsSection", sprITR2SchdTR_Sheet1.Cells(TRRow, 5).Text)
                End If
                textWriter.WriteEndElement()
            Next
            ' These four totals are read from the form's text boxes as they currently stand, so
            ' they must already be filled before this runs. A blank box gives 0.
            textWriter.WriteElementString(STRVAR & "TotalTaxPaidOutsideIndia", Val(txtTotTaxOnFSI.Text))
            textWriter.WriteElementString(STRVAR & "TotalTaxReliefOutsideIndia", Val(txtTxReliefUS90A.Text))
            textWriter.WriteElementString(STRVAR & "TaxReliefOutsideIndiaDTAA", Val(txtTotIncDTAAppl.Text))
            textWriter.WriteElementString(STRVAR & "TaxReliefOutsideIndiaNotDTAA", Val(txtTotIncDTANotAppl.Text))
            ' The combo text decides the flag. Yes also writes the refund amount and the year as
            ' raw text, No writes only the flag, and any other text writes none of the three
            ' elements.
            If cboTR.Text = "Yes" Then
                textWriter.WriteElementString(STRVAR & "TaxPaidOutsideIndFlg", "YES")
                textWriter.WriteElementString(STRVAR & "AmtTaxRefunded", txtTotalTaxRefund.Text)
                textWriter.WriteElementString(STRVAR & "AssmtYrTaxRelief", txtTaxReliefAY.Text)
            ElseIf cboTR.Text = "No" Then
                textWriter.WriteElementString(STRVAR & "TaxPaidOutsideIndFlg", "NO")
            End If
            textWriter.WriteEndElement()
        End If

        ' ScheduleFA is opened when at least one of the ten foreign-asset grids has rows. Each
        ' sub-list below then writes one element per row of its own grid, so empty grids
        ' contribute nothing.
        If sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0 Or sprSchITR2FA4_Sheet1.NonEmptyRowCount > 0 Or sprSchITR2FA3_Sheet1.NonEmptyRowCount > 0 Or sprSchITR2FA2_Sheet1.NonEmptyRowCount > 0 Or sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0 Or sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0 Or sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0 Or sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0 Or sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0 Or sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR & "ScheduleFA")
            ' For bank accounts, each row gives one DetailsForiegnBank element, with names and
            ' addresses trimmed and amounts passed through Val.
            For TRRow = 0 To sprSchITR2FAA_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DetailsForiegnBank")
                textWriter.WriteElementString(STRVAR & "CountryName", sprSchITR2FAA_Sheet1.Cells(TRRow, 0).Text)
                textWriter.WriteElementString(STRVAR & "CountryCode", sprSchITR2FAA_Sheet1.Cells(TRRow, 1).Text)
                ' The bank name and address are trimmed. The country fields, zip code and account
                ' number are written as typed.
                textWriter.WriteElementString(STRVAR & "Bankname", sprSchITR2FAA_Sheet1.Cells(TRRow, 2).Text.Trim)
                textWriter.WriteElementString(STRVAR & "AddressOfBank", sprSchITR2FAA_Sheet1.Cells(TRRow, 3).Text.Trim)
                textWriter.WriteElementString(STRVAR & "ZipCode", sprSchITR2FAA_Sheet1.Cells(TRRow, 4).Text)
                textWriter.WriteElementString(STRVAR & "ForeignAccountNumber", sprSchITR2FAA_Sheet1.Cells(TRRow, 5).Text)
                ' OwnerStatus is taken from the cell's Value rather than its Text, so the stored
                ' value of the cell is what gets written.
                textWriter.WriteElementString(STRVAR & "OwnerStatus", sprSchITR2FAA_Sheet1.Cells(TRRow, 6).Value)

                ' A date is accepted only if IsDate parses the text, and it is then reformatted as
                ' yyyy-MM-dd. A blank or unparsable cell yields an empty AccOpenDate element
                ' rather than omitting it. Parsing follows the current culture's date rules.
                If IsDate(sprSchITR2FAA_Sheet1.Cells(TRRow, 7).Text) Then
                    textWriter.WriteElementString(STRVAR & "AccOpenDate", CDate(sprSchITR2FAA_Sheet1.Cells(TRRow, 7).Text).ToString("yyyy-MM-dd"))
                Else
                    textWriter.WriteElementString(STRVAR & "AccOpenDate", "")
                End If

                ' Balances and interest are numeric through Val, so a blank amount writes 0 rather
                ' than an empty element.
                textWriter.WriteElementString(STRVAR & "PeakBalanceDuringYear", Val(sprSchITR2FAA_Sheet1.Cells(TRRow, 8).Value))
                textWriter.WriteElementString(STRVAR & "ClosingBalance", Val(sprSchITR2FAA_Sheet1.Cells(TRRow, 9).Value))
                textWriter.WriteElementString(STRVAR & "IntrstAccured", Val(sprSchITR2FAA_Sheet1.Cells(TRRow, 10).Value))
                textWriter.WriteEndElement()
            Next TRRow

            ' Custodial account rows use the same layout as bank rows up to column 10. They add
            ' NatureOfAmount, taken from the Value of the cell in column 11.
            For TRRow = 0 To sprSchITR2FA2_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DtlsForeignCustodialAcc")
                textWriter.WriteElementString(STRVAR & "CountryName", sprSchITR2FA2_Sheet1.Cells(TRRow, 0).Text)
                textWriter.WriteElementString(STRVAR & "CountryCode", sprSchITR2FA2_Sheet1.Cells(TRRow, 1).Text)
                textWriter.WriteElementString(STRVAR & "FinancialInstName", sprSchITR2FA2_Sheet1.Cells(TRRow, 2).Text.Trim)
                textWriter.WriteElementString(STRVAR & "FinancialInstAddress", sprSchITR2FA2_Sheet1.Cells(TRRow, 3).Text.Trim)
                textWriter.WriteElementString(STRVAR & "ZipCode", sprSchITR2FA2_Sheet1.Cells(TRRow, 4).Text)
                textWriter.WriteElementString(STRVAR & "AccountNumber", sprSchITR2FA2_Sheet1.Cells(TRRow, 5).Text)
                textWriter.WriteElementString(STRVAR & "Status", sprSchITR2FA2_Sheet1.Cells(TRRow, 6).Value)
                If IsDate(sprSchITR2FA2_Sheet1.Cells(TRRow, 7).Text) Then
                    textWriter.WriteElementString(STRVAR & "AccOpenDate", CDate(sprSchITR2FA2_Sheet1.Cells(TRRow, 7).Text).ToString("yyyy-MM-dd"))
                Else
                    textWriter.WriteElementString(STRVAR & "AccOpenDate", "")
                End If

                textWriter.WriteElementString(STRVAR & "PeakBalanceDuringPeriod", Val(sprSchITR2FA2_Sheet1.Cells(TRRow, 8).Value))
                textWriter.WriteElementString(STRVAR & "ClosingBalance", Val(sprSchITR2FA2_Sheet1.Cells(TRRow, 9).Value))
                textWriter.WriteElementString(STRVAR & "GrossAmtPaidCredited", Val(sprSchITR2FA2_Sheet1.Cells(TRRow, 10).Value))
                textWriter.WriteElementString(STRVAR & "NatureOfAmount", sprSchITR2FA2_Sheet1.Cells(TRRow, 11).Value)
                textWriter.WriteEndElement()
            Next TRRow
            ' For equity and debt interests, column 6 holds the acquisition date and columns 7 to
            ' 11 hold the five amounts, all passed through Val.
            If sprSchITR2FA3_Sheet1.NonEmptyRowCount <> 0 Then
                For TRRow = 0 To sprSchITR2FA3_Sheet1.NonEmptyRowCount - 1
                    textWriter.WriteStartElement(STRVAR & "DtlsForeignEquityDebtInterest")
                    textWriter.WriteElementString(STRVAR & "CountryName", sprSchITR2FA3_Sheet1.Cells(TRRow, 0).Text)
                    textWriter.WriteElementString(STRVAR & "CountryCode", sprSchITR2FA3_Sheet1.Cells(TRRow, 1).Text)
                    textWriter.WriteElementString(STRVAR & "NameOfEntity", sprSchITR2FA3_Sheet1.Cells(TRRow, 2).Text.Trim)
                    textWriter.WriteElementString(STRVAR & "AddressOfEntity", sprSchITR2FA3_Sheet1.Cells(TRRow, 3).Text.Trim)
                    textWriter.WriteElementString(STRVAR & "ZipCode", sprSchITR2FA3_Sheet1.Cells(TRRow, 4).Text)
                    textWriter.WriteElementString(STRVAR & "NatureOfEntity", sprSchITR2FA3_Sheet1.Cells(TRRow, 5).Text)
                    If IsDate(sprSchITR2FA3_Sheet1.Cells(TRRow, 6).Text) Then
                        textWriter.WriteElementString(STRVAR & "InterestAcquiringDate", CDate(sprSchITR2FA3_Sheet1.Cells(TRRow, 6).Text).ToString("yyyy-MM-dd"))
                    Else
                        textWriter.WriteElementString(STRVAR & "InterestAcquiringDate", "")
                    End If

                    textWriter.WriteElementString(STRVAR & "InitialValOfInvstmnt", Val(sprSchITR2FA3_Sheet1.Cells(TRRow, 7).Value))
                    textWriter.WriteElementString(STRVAR & "PeakBalanceDuringPeriod", Val(sprSchITR2FA3_Sheet1.Cells(TRRow, 8).Value))
                    textWriter.WriteElementString(STRVAR & "ClosingBalance", Val(sprSchITR2FA3_Sheet1.Cells(TRRow, 9).Value))
                    textWriter.WriteElementString(STRVAR & "TotGrossAmtPaidCredited", Val(sprSchITR2FA3_Sheet1.Cells(TRRow, 10).Value))
                    textWriter.WriteElementString(STRVAR & "TotGrossProceeds", Val(sprSchITR2FA3_Sheet1.Cells(TRRow, 11).Value))
                    textWriter.WriteEndElement()
                Next TRRow
            End If

            ' Cash-value insurance rows carry only a contract date in column 5 and two amounts in
            ' columns 6 and 7 after the address columns.
            If sprSchITR2FA4_Sheet1.NonEmptyRowCount <> 0 Then
                For TRRow = 0 To sprSchITR2FA4_Sheet1.NonEmptyRowCount - 1
                    textWriter.WriteStartElement(STRVAR & "DtlsForeignCashValueInsurance")
                    textWriter.WriteElementString(STRVAR & "CountryName", sprSchITR2FA4_Sheet1.Cells(TRRow, 0).Text)
                    textWriter.WriteElementString(STRVAR & "CountryCode", sprSchITR2FA4_Sheet1.Cells(TRRow, 1).Text)
                    textWriter.WriteElementString(STRVAR & "FinancialInstName", sprSchITR2FA4_Sheet1.Cells(TRRow, 2).Text.Trim)
                    textWriter.WriteElementString(STRVAR & "FinancialInstAddress", sprSchITR2FA4_Sheet1.Cells(TRRow, 3).Text.Trim)
                    textWriter.WriteElementString(STRVAR & "ZipCode", sprSchITR2FA4_Sheet1.Cells(TRRow, 4).Text)
                    If IsDate(sprSchITR2FA4_Sheet1.Cells(TRRow, 5).Text) Then
                        textWriter.WriteElementString(STRVAR & "ContractDate", CDate(sprSchITR2FA4_Sheet1.Cells(TRRow, 5).Text).ToString("yyyy-MM-dd"))
                    Else
                        textWriter.WriteElementString(STRVAR & "ContractDate", "")
                    End If
                    textWriter.WriteElementString(STRVAR & "CashValOrSurrenderVal", Val(sprSchITR2FA4_Sheet1.Cells(TRRow, 6).Value))
                    textWriter.WriteElementString(STRVAR & "TotGrossAmtPaidCredited", Val(sprSchITR2FA4_Sheet1.Cells(TRRow, 7).Value))
                    textWriter.WriteEndElement()
                Next TRRow
            End If

            ' For financial interests, the element order is fixed by the order of the Write calls,
            ' not by column order. ZipCode comes from the last column, 13, but is written third.
            If sprITR2SchFAB_Sheet1.NonEmptyRowCount <> 0 Then
                For TRRow = 0 To sprITR2SchFAB_Sheet1.NonEmptyRowCount - 1
                    textWriter.WriteStartElement(STRVAR & "DetailsFinancialInterest")
                    textWriter.WriteElementString(STRVAR & "CountryName", sprITR2SchFAB_Sheet1.Cells(TRRow, 0).Text)
                    textWriter.WriteElementString(STRVAR & "CountryCode", sprITR2SchFAB_Sheet1.Cells(TRRow, 1).Text)
                    textWriter.WriteElementString(STRVAR & "ZipCode", sprITR2SchFAB_Sheet1.Cells(TRRow, 13).Text)
                    ' NatureOfEntity is omitted when blank, whereas NatureOfInt and IncTaxSch
                    ' below are written empty instead. A blank cell can therefore change which
                    ' elements appear, not only their content.
                    If sprITR2SchFAB_Sheet1.Cells(TRRow, 2).Text <> "" Then
                        textWriter.WriteElementString(STRVAR & "NatureOfEntity", sprITR2SchFAB_Sheet1.Cells(TRRow, 2).Text.Trim)
                    End If
                    textWriter.WriteElementString(STRVAR & "NameOfEntity", sprITR2SchFAB_Sheet1.Cells(TRRow, 3).Text)
                    textWriter.WriteElementString(STRVAR & "AddressOfEntity", sprITR2SchFAB_Sheet1.Cells(TRRow, 4).Text)
                    If sprITR2SchFAB_Sheet1.Cells(TRRow, 5).Text <> "" Then
                        ' The cell's Value is written when its text is non-empty; a blank cell
                        ' gives an empty NatureOfInt.
                        textWriter.WriteElementString(STRVAR & "NatureOfInt", sprITR2SchFAB_Sheet1.Cells(TRRow, 5).Value)
                    Else
                        textWriter.WriteElementString(STRVAR & "NatureOfInt", "")
                    End If
                    If IsDate(sprITR2SchFAB_Sheet1.Cells(TRRow, 6).Text) Then
                        textWriter.WriteElementString(STRVAR & "DateHeld", CDate(sprITR2SchFAB_Sheet1.Cells(TRRow, 6).Text).ToString("yyyy-MM-dd"))
                    Else
                        textWriter.WriteElementString(STRVAR & "DateHeld", "")
                    End If
                    textWriter.WriteElementString(STRVAR & "TotalInvestment", Val(sprITR2SchFAB_Sheet1.Cells(TRRow, 7).Value))
                    textWriter.WriteElementString(STRVAR & "IncFromInt", Val(sprITR2SchFAB_Sheet1.Cells(TRRow, 8).Value))
                    ' NatureOfInc is written as trimmed text, and IncTaxSchNo below is trimmed as
                    ' well.
                    textWriter.WriteElementString(STRVAR & "NatureOfInc", (Trim(sprITR2SchFAB_Sheet1.Cells(TRRow, 9).Text)))
                    textWriter.WriteElementString(STRVAR & "IncTaxAmt", Val(sprITR2SchFAB_Sheet1.Cells(TRRow, 10).Value))

                    If sprITR2SchFAB_Sheet1.Cells(TRRow, 11).Text <> "" Then
                        textWriter.WriteElementString(STRVAR & "IncTaxSch", sprITR2SchFAB_Sheet1.Cells(TRRow, 11).Value)
                    Else
                        textWriter.WriteElementString(STRVAR & "IncTaxSch", "")
                    End If
                    textWriter.WriteElementString(STRVAR & "IncTaxSchNo", Trim(sprITR2SchFAB_Sheet1.Cells(TRRow, 12).Text.Trim))
                    textWriter.WriteEndElement()
                Next TRRow
            End If

            ' For immovable property, ZipCode comes from column 11, and AddressOfProperty is
            ' dropped entirely when blank.
            If sprITR2SchFAC_Sheet1.NonEmptyRowCount <> 0 Then
                For TRRow = 0 To sprITR2SchFAC_Sheet1.NonEmptyRowCount - 1
                    textWriter.WriteStartElement(STRVAR & "DetailsImmovableProperty")
                    textWriter.WriteElementString(STRVAR & "CountryName", sprITR2SchFAC_Sheet1.Cells(TRRow, 0).Text)
                    textWriter.WriteElementString(STRVAR & "CountryCode", sprITR2SchFAC_Sheet1.Cells(TRRow, 1).Text)
                    textWriter.WriteElementString(STRVAR & "ZipCode", sprITR2SchFAC_Sheet1.Cells(TRRow, 11).Text)
                    If sprITR2SchFAC_Sheet1.Cells(TRRow, 2).Text <> "" Then
                        textWriter.WriteElementString(STRVAR & "AddressOfProperty", sprITR2SchFAC_Sheet1.Cells(TRRow, 2).Text)
                    End If
                    ' Ownership takes the cell's Value when its text is non-empty; otherwise an
                    ' empty element is written.
                    If sprITR2SchFAC_Sheet1.Cells(TRRow, 3).Text <> "" Then
                        textWriter.WriteElementString(STRVAR & "Ownership", sprITR2SchFAC_Sheet1.Cells(TRRow, 3).Value)
                    Else
                        textWriter.WriteElementString(STRVAR & "Ownership", "")
                    End If
                    If IsDate(sprITR2SchFAC_Sheet1.Cells(TRRow, 4).Text) Then
                        textWriter.WriteElementString(STRVAR & "DateOfAcq", CDate(sprITR2SchFAC_Sheet1.Cells(TRRow, 4).Text).ToString("yyyy-MM-dd"))
                    Else
                        textWriter.WriteElementString(STRVAR & "DateOfAcq", "")
                    End If
                    textWriter.WriteElementString(STRVAR & "TotalInvestment", Val(sprITR2SchFAC_Sheet1.Cells(TRRow, 5).Value))
                    textWriter.WriteElementString(STRVAR & "IncDrvProperty", Val(sprITR2SchFAC_Sheet1.Cells(TRRow, 6).Value))
                    textWriter.WriteElementString(STRVAR & "NatureOfInc", (Trim(sprITR2SchFAC_Sheet1.Cells(TRRow, 7).Text)))
                    textWriter.WriteElementString(STRVAR & "IncTaxAmt", Val(sprITR2SchFAC_Sheet1.Cells(TRRow, 8).Value))
                    If sprITR2SchFAC_Sheet1.Cells(TRRow, 9).Text <> "" Then
                        textWriter.WriteElementString(STRVAR & "IncTaxSch", sprITR2SchFAC_Sheet1.Cells(TRRow, 9).Value)
                    Else
                        textWriter.WriteElementString(STRVAR & "IncTaxSch", "")
                    End If
                    textWriter.WriteElementString(STRVAR & "IncTaxSchNo", Trim(sprITR2SchFAC_Sheet1.Cells(TRRow, 10).Text))
                    textWriter.WriteEndElement()
                Next TRRow
            End If

            ' Other assets mirror the immovable property layout column for column. The difference
            ' is that column 2 holds the nature of the asset and is always written.
            If sprITR2SchFAD_Sheet1.NonEmptyRowCount <> 0 Then
                For TRRow = 0 To sprITR2SchFAD_Sheet1.NonEmptyRowCount - 1
                    textWriter.WriteStartElement(STRVAR & "DetailsOthAssets")
                    textWriter.WriteElementString(STRVAR & "CountryName", sprITR2SchFAD_Sheet1.Cells(TRRow, 0).Text)
                    textWriter.WriteElementString(STRVAR & "CountryCode", sprITR2SchFAD_Sheet1.Cells(TRRow, 1).Text)
                    ' As in the other FA grids, ZipCode is written third even though it is stored
                    ' in column 11.
                    textWriter.WriteElementString(STRVAR & "ZipCode", sprITR2SchFAD_Sheet1.Cells(TRRow, 11).Text)
                    textWriter.WriteElementString(STRVAR & "NatureOfAsset", sprITR2SchFAD_Sheet1.Cells(TRRow, 2).Text)
                    If sprITR2SchFAD_Sheet1.Cells(TRRow, 3).Text <> "" Then
                        textWriter.WriteElementString(STRVAR & "Ownership", sprITR2SchFAD_Sheet1.Cells(TRRow, 3).Value)
                    Else
                        textWriter.WriteElementString(STRVAR & "Ownership", "")
                    End If
                    If IsDate(sprITR2SchFAD_Sheet1.Cells(TRRow, 4).Text) Then
                        textWriter.WriteElementString(STRVAR & "DateOfAcq", CDate(sprITR2SchFAD_Sheet1.Cells(TRRow, 4).Text).ToString("yyyy-MM-dd"))
                    Else
                        textWriter.WriteElementString(STRVAR & "DateOfAcq", "")
                    End If
                    textWriter.WriteElementString(STRVAR & "TotalInvestment", Val(sprITR2SchFAD_Sheet1.Cells(TRRow, 5).Value))
                    textWriter.WriteElementString(STRVAR & "IncDrvAsset", Val(sprITR2SchFAD_Sheet1.Cells(TRRow, 6).Value))
                    textWriter.WriteElementString(STRVAR & "NatureOfInc", (Trim(sprITR2SchFAD_Sheet1.Cells(TRRow, 7).Text)))
                    textWriter.WriteElementString(STRVAR & "IncTaxAmt", Val(sprITR2SchFAD_Sheet1.Cells(TRRow, 8).Value))
                    If sprITR2SchFAD_Sheet1.Cells(TRRow, 9).Text <> "" Then
                        textWriter.WriteElementString(STRVAR & "IncTaxSch", sprITR2SchFAD_Sheet1.Cells(TRRow, 9).Value)
                    Else
                        textWriter.WriteElementString(STRVAR & "IncTaxSch", "")
                    End If
                    textWriter.WriteElementString(STRVAR & "IncTaxSchNo", Trim(sprITR2SchFAD_Sheet1.Cells(TRRow, 10).Text))
                    textWriter.WriteEndElement()
                Next TRRow
            End If

            ' For accounts with signing authority, the country fields sit in columns 10 to 12,
            ' after the account data. They are nevertheless written right after the institution's
            ' name and address.
            If sprITR2SchFAE_Sheet1.NonEmptyRowCount <> 0 Then
                For TRRow = 0 To sprITR2SchFAE_Sheet1.NonEmptyRowCount - 1
                    textWriter.WriteStartElement(STRVAR & "DetailsOfAccntsHvngSigningAuth")
                    textWriter.WriteElementString(STRVAR & "NameOfInstitution", Trim(sprITR2SchFAE_Sheet1.Cells(TRRow, 0).Text))
                    textWriter.WriteElementString(STRVAR & "AddressOfInstitution", Trim(sprITR2SchFAE_Sheet1.Cells(TRRow, 1).Text))
                    ' Country fields are trimmed before writing, as are all text fields of this
                    ' grid.
                    textWriter.WriteElementString(STRVAR & "CountryName", Trim(sprITR2SchFAE_Sheet1.Cells(TRRow, 10).Text))
                    textWriter.WriteElementString(STRVAR & "CountryCode", Trim(sprITR2SchFAE_Sheet1.Cells(TRRow, 11).Text))
                    textWriter.WriteElementString(STRVAR & "ZipCode", Trim(sprITR2SchFAE_Sheet1.Cells(TRRow, 12).Text))
                    textWriter.WriteElementString(STRVAR & "NameMentionedInAccnt", Trim(sprITR2SchFAE_Sheet1.Cells(TRRow, 2).Text))
                    textWriter.WriteElementString(STRVAR & "InstitutionAccountNumber", Trim(sprITR2SchFAE_Sheet1.Cells(TRRow, 3).Text))
                    textWriter.WriteElementString(STRVAR & "PeakBalanceOrInvestment", Val(sprITR2SchFAE_Sheet1.Cells(TRRow, 4).Value))
                    ' The tax flag defaults to N when the cell is blank, so the element always
                    ' carries a value.
                    If sprITR2SchFAE_Sheet1.Cells(TRRow, 5).Text <> "" Then
                        textWriter.WriteElementString(STRVAR & "IncAccuredTaxFlag", sprITR2SchFAE_Sheet1.Cells(TRRow, 5).Value)
                    Else
                        textWriter.WriteElementString(STRVAR & "IncAccuredTaxFlag", "N")
                    End If
                    textWriter.WriteElementString(STRVAR & "IncAccuredInAcc", Val(sprITR2SchFAE_Sheet1.Cells(TRRow, 6).Value))
                    textWriter.WriteElementString(STRVAR & "IncOfferedAmt", Val(sprITR2SchFAE_Sheet1.Cells(TRRow, 7).Value))
                    If sprITR2SchFAE_Sheet1.Cells(TRRow, 8).Text <> "" Then
                        textWriter.WriteElementString(STRVAR & "IncOfferedSch", sprITR2SchFAE_Sheet1.Cells(TRRow, 8).Value)
                    Else
                        textWriter.WriteElementString(STRVAR & "IncOfferedSch", "")
                    End If
                    textWriter.WriteElementString(STRVAR & "IncOfferedSchNo", Trim(sprITR2SchFAE_Sheet1.Cells(TRRow, 9).Text))
                    textWriter.WriteEndElement()
                Next
            End If

            ' Trusts use the widest grid, 17 columns, with ZipCode in column 16, and every text
            ' field is trimmed.
            If sprITR2SchFAF_Sheet1.NonEmptyRowCount <> 0 Then
                For TRRow = 0 To sprITR2SchFAF_Sheet1.NonEmptyRowCount - 1
                    textWriter.WriteStartElement(STRVAR & "DetailsOfTrustOutIndiaTrustee")
                    textWriter.WriteElementString(STRVAR & "CountryName", Trim(sprITR2SchFAF_Sheet1.Cells(TRRow, 0).Text))
                    textWriter.WriteElementString(STRVAR & "CountryCode", Trim(sprITR2SchFAF_Sheet1.Cells(TRRow, 1).Text))
                    ' ZipCode comes from the last column, 16, yet it precedes the trust's name in
                    ' the output.
                    textWriter.WriteElementString(STRVAR & "ZipCode", Trim(sprITR2SchFAF_Sheet1.Cells(TRRow, 16).Text))
                    textWriter.WriteElementString(STRVAR & "NameOfTrust", Trim(sprITR2SchFAF_Sheet1.Cells(TRRow, 2).Text))
                    textWriter.WriteElementString(STRVAR & "AddressOfTrust", Trim(sprITR2SchFAF_Sheet1.Cells(TRRow, 3).Text))
                    textWriter.WriteElementString(STRVAR & "NameOfOtherTrustees", Trim(sprITR2SchFAF_Sheet1.Cells(TRRow, 4).Text))
                    textWriter.WriteElementString(STRVAR & "AddressOfOtherTrustees", Trim(sprITR2SchFAF_Sheet1.Cells(TRRow, 5).Text))
                    textWriter.WriteElementString(STRVAR & "NameOfSettlor", Trim(sprITR2SchFAF_Sheet1.Cells(TRRow, 6).Text))
                    textWriter.WriteElementString(STRVAR & "AddressOfSettlor", Trim(sprITR2SchFAF_Sheet1.Cells(TRRow, 7).Text))
                    textWriter.WriteElementString(STRVAR & "NameOfBeneficiaries", Trim(sprITR2SchFAF_Sheet1.Cells(TRRow, 8).Text))
                    textWriter.WriteElementString(STRVAR & "AddressOfBeneficiaries", Trim(sprITR2SchFAF_Sheet1.Cells(TRRow, 9).Text))
                    If IsDate(sprITR2SchFAF_Sheet1.Cells(TRRow, 10).Text) Then
                        textWriter.WriteElementString(STRVAR & "DateHeld", CDate(sprITR2SchFAF_Sheet1.Cells(TRRow, 10).Text).ToString("yyyy-MM-dd"))
                    Else
                        textWriter.WriteElementString(STRVAR & "DateHeld", "")
                    End If
                    ' As with the signing-authority rows, a blank flag is written as N.
                    If sprITR2SchFAF_Sheet1.Cells(TRRow, 11).Text <> "" Then
                        textWriter.WriteElementString(STRVAR & "IncDrvTaxFlag", sprITR2SchFAF_Sheet1.Cells(TRRow, 11).Value)
                    Else
                        textWriter.WriteElementString(STRVAR & "IncDrvTaxFlag", "N")
                    End If
                    ' Income derived and income offered are numeric through Val. The schedule name
                    ' and number follow, as in the other grids.
                    textWriter.WriteElementString(STRVAR & "IncDrvFromTrust", Val(sprITR2SchFAF_Sheet1.Cells(TRRow, 12).Value))
                    textWriter.WriteElementString(STRVAR & "IncOfferedAmt", Val(sprITR2SchFAF_Sheet1.Cells(TRRow, 13).Value))
                    If sprITR2SchFAF_Sheet1.Cells(TRRow, 14).Text <> "" Then
                        textWriter.WriteElementString(STRVAR & "IncOfferedSch", sprITR2SchFAF_Sheet1.Cells(TRRow, 14).Value)
                    Else
                        textWriter.WriteElementString(STRVAR & "IncOfferedSch", "")
                    End If
                    textWriter.WriteElementString(STRVAR & "IncOfferedSchNo", Trim(sprITR2SchFAF_Sheet1.Cells(TRRow, 15).Text))
                    textWriter.WriteEndElement()
                Next
            End If

            ' In the last sub-list, DetailsOfOthSourcesIncOutsideIndia, each row becomes one
            ' element of trimmed text fields plus the Val of column 4. An empty grid writes
            ' nothing.
            For TRRow = 0 To sprITR2SchFAG_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DetailsOfOthSourcesIncOutsideIndia")
                textWriter.WriteElementString(STRVAR & "CountryName", Trim(sprITR2SchFAG_Sheet1.Cells(TRRow, 0).Text))
                textWriter.WriteElementString(STRVAR & "CountryCode", Trim(sprITR2SchFAG_Sheet1.Cells(TRRow, 1).Text))
                textWriter.WriteElementString(STRVAR & "ZipCode", Trim(sprITR2SchFAG_Sheet1.Cells(TRRow, 10).Text))
                textWriter.WriteElementString(STRVAR & "NameOfPerson", Trim(sprITR2SchFAG_Sheet1.Cells(TRRow, 2).Text))
                textWriter.WriteElementString(STRVAR & "AddressOfPerson", Trim(sprITR2SchFAG_Sheet1.Cells(TRRow, 3).Text))
                ' IncDerived goes through Val, so a blank cell writes 0.
                textWriter.WriteElementString(STRVAR & "IncDerived", Val(sprITR2SchFAG_Sheet1.Cells(TRRow, 4).Value))
                textWriter.WriteElementString(STRVAR & "NatureOfInc", Trim(sprITR2SchFAG_Sheet1.Cells(TRRow, 5).Text))
                If sprITR2SchFAG_Sheet1.Cells(TRRow, 6).Text <> "" Then
                    textWriter.WriteElementString(STRVAR & "IncDrvTaxFlag", sprITR2SchFAG_Sheet1.Cells(TRRow, 6).Value)
                Else
                    textWriter.WriteElementString(STRVAR & "IncDrvTaxFlag", "N")
                End If
                ' IncOfferedAmt is taken as trimmed cell text rather than through Val, so a blank
                ' cell gives an empty element instead of 0.
                textWriter.WriteElementString(STRVAR & "IncOfferedAmt", Trim(sprITR2SchFAG_Sheet1.Cells(TRRow, 7).Text))
                If sprITR2SchFAG_Sheet1.Cells(TRRow, 8).Text <> "" Then
                    textWriter.WriteElementString(STRVAR & "IncOfferedSch", sprITR2SchFAG_Sheet1.Cells(TRRow, 8).Value)
                Else
                    textWriter.WriteElementString(STRVAR & "IncOfferedSch", "")
                End If
                textWriter.WriteElementString(STRVAR & "IncOfferedSchNo", Trim(sprITR2SchFAG_Sheet1.Cells(TRRow, 9).Text))
                textWriter.WriteEndElement()
            Next TRRow
            ' This closes ScheduleFA after all ten sub-lists.
            textWriter.WriteEndElement()
        End If

        ' Schedule5A2014 depends only on the combo box, not on grid content. When it reads Yes,
        ' the block is written from fixed cell positions even if those cells are blank.
        If cboSch5A.Text = "Yes" Then
            textWriter.WriteStartElement(STRVAR & "Schedule5A2014")
            ' The spouse name and PAN come from column 2 of rows 0 and 1.
            textWriter.WriteElementString(STRVAR & "NameOfSpouse", sprITR2Sch5A_Sheet1.Cells(0, 2).Text)
            textWriter.WriteElementString(STRVAR & "PANOfSpouse", sprITR2Sch5A_Sheet1.Cells(1, 2).Text)

            ' Each head element reads one grid row, columns 2 to 5 in order: income received,
            ' share apportioned to the spouse, TDS deducted, and TDS apportioned. House property
            ' is row 3.
            textWriter.WriteStartElement(STRVAR & "HPHeadIncome")
            textWriter.WriteElementString(STRVAR & "IncRecvdUndHead", Val(sprITR2Sch5A_Sheet1.Cells(3, 2).Value))
            textWriter.WriteElementString(STRVAR & "AmtApprndOfSpouse", Val(sprITR2Sch5A_Sheet1.Cells(3, 3).Value))
            textWriter.WriteElementString(STRVAR & "AmtTDSDeducted", Val(sprITR2Sch5A_Sheet1.Cells(3, 4).Value))
            textWriter.WriteElementString(STRVAR & "TDSApprndOfSpouse", Val(sprITR2Sch5A_Sheet1.Cells(3, 5).Value))
            textWriter.WriteEndElement()

            ' Capital gains are read from row 5; row 4 is not read anywhere in this block.
            textWriter.WriteStartElement(STRVAR & "CapGainHeadIncome")
            textWriter.WriteElementString(STRVAR & "IncRecvdUndHead", Val(sprITR2Sch5A_Sheet1.Cells(5, 2).Value))
            textWriter.WriteElementString(STRVAR & "AmtApprndOfSpouse", Val(sprITR2Sch5A_Sheet1.Cells(5, 3).Value))
            textWriter.WriteElementString(STRVAR & "AmtTDSDeducted", Val(sprITR2Sch5A_Sheet1.Cells(5, 4).Value))
            textWriter.WriteElementString(STRVAR & "TDSApprndOfSpouse", Val(sprITR2Sch5A_Sheet1.Cells(5, 5).Value))
            textWriter.WriteEndElement()

            ' Other sources are read from row 6.
            textWriter.WriteStartElement(STRVAR & "OtherSourcesHeadIncome")
            textWriter.WriteElementString(STRVAR & "IncRecvdUndHead", Val(sprITR2Sch5A_Sheet1.Cells(6, 2).Value))
            textWriter.WriteElementString(STRVAR & "AmtApprndOfSpouse", Val(sprITR2Sch5A_Sheet1.Cells(6, 3).Value))
            textWriter.WriteElementString(STRVAR & "AmtTDSDeducted", Val(sprITR2Sch5A_Sheet1.Cells(6, 4).Value))
            textWriter.WriteElementString(STRVAR & "TDSApprndOfSpouse", Val(sprITR2Sch5A_Sheet1.Cells(6, 5).Value))
            textWriter.WriteEndElement()

            ' The total in row 7 is copied from the grid as it stands, not summed here from rows
            ' 3, 5 and 6.
            textWriter.WriteStartElement(STRVAR & "TotalHeadIncome")
            textWriter.WriteElementString(STRVAR & "IncRecvdUndHead", Val(sprITR2Sch5A_Sheet1.Cells(7, 2).Value))
            textWriter.WriteElementString(STRVAR & "AmtApprndOfSpouse", Val(sprITR2Sch5A_Sheet1.Cells(7, 3).Value))
            textWriter.WriteElementString(STRVAR & "AmtTDSDeducted", Val(sprITR2Sch5A_Sheet1.Cells(7, 4).Value))
            textWriter.WriteElementString(STRVAR & "TDSApprndOfSpouse", Val(sprITR2Sch5A_Sheet1.Cells(7, 5).Value))
            textWriter.WriteEndElement()

            textWriter.WriteEndElement()
        End If
        ' dblLoanPaid is the sum of column 1 over every row of the movable-asset grid, not just a
        ' single loan row. It is used only as a nonzero test for writing ScheduleAL.
        Dim SchALRow As Short = 0
        Dim dblLoanPaid As Double = 0
        ' The loop starts at row 0, and with an empty grid the sum stays 0.
        For SchALRow = 0 To sprSchAL17_Sheet1.NonEmptyRowCount - 1
            dblLoanPaid = dblLoanPaid + Val(sprSchAL17_Sheet1.Cells(SchALRow, 1).Value)
        Next
        ' ScheduleAL is written when txtBalanceTotalIncome exceeds 5000000, the liability box is
        ' nonzero, the column-1 sum is nonzero, or the immovable grid has rows. Example: income
        ' 4000000, liability 0, all movable cells blank and no immovable rows writes nothing.
        ' Raising the income to 5000001 writes the block with all-zero movable amounts.
        If Val(txtBalanceTotalIncome.Text) > 5000000 Or Val(txtScheduleAL.Text) <> 0 Or dblLoanPaid <> 0 Or sprImmovableAsset_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR & "ScheduleAL")
            ' One ImmovableDetails element is written per property row. It holds a nested
            ' AddressAL built from columns 1 to 8, followed by the amount from column 9.
            For SchALRow = 0 To sprImmovableAsset_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "ImmovableDetails")
                textWriter.WriteElementString(STRVAR & "Description", sprImmovableAsset_Sheet1.Cells(SchALRow, 0).Text.Trim)
                textWriter.WriteStartElement(STRVAR & "AddressAL")
                textWriter.WriteElementString(STRVAR & "ResidenceNo", sprImmovableAsset_Sheet1.Cells(SchALRow, 1).Text)
                ' ResidenceName and RoadOrStreet are optional and omitted when blank; the other
                ' address parts are always written.
                If sprImmovableAsset_Sheet1.Cells(SchALRow, 2).Text <> "" Then
                    textWriter.WriteElementString(STRVAR & "ResidenceName", sprImmovableAsset_Sheet1.Cells(SchALRow, 2).Text)
                End If
                If sprImmovableAsset_Sheet1.Cells(SchALRow, 3).Text <> "" Then
                    textWriter.WriteElementString(STRVAR & "RoadOrStreet", sprImmovableAsset_Sheet1.Cells(SchALRow, 3).Text)
                End If
                textWriter.WriteElementString(STRVAR & "LocalityOrArea", sprImmovableAsset_Sheet1.Cells(SchALRow, 4).Text)
                textWriter.WriteElementString(STRVAR & "CityOrTownOrDistrict", sprImmovableAsset_Sheet1.Cells(SchALRow, 5).Text)
                ' The state is not written as typed; StateCode receives EncodeState's result for
                ' the text in column 6.
                textWriter.WriteElementString(STRVAR & "StateCode", EncodeState(sprImmovableAsset_Sheet1.Cells(SchALRow, 6).Text))
                ' Column 7 is expected to contain a dash, and the second dash-separated piece is
                ' used as the country code. Example: X-12 writes CountryCode 12 and, because 12 is
                ' not 91, a ZipCode element; X-91 writes a PinCode element instead.
                If sprImmovableAsset_Sheet1.Cells(SchALRow, 7).Text.Contains("-") Then
                    textWriter.WriteElementString(STRVAR & "CountryCode", Split(sprImmovableAsset_Sheet1.Cells(SchALRow, 7).Text, "-")(1))
                    ' The choice between ZipCode and PinCode depends only on whether that piece
                    ' equals the text 91 exactly. A piece with surrounding spaces does not count
                    ' as equal.
                    If Not Split(sprImmovableAsset_Sheet1.Cells(SchALRow, 7).Text, "-")(1) = "91" Then
                        textWriter.WriteElementString(STRVAR & "ZipCode", sprImmovableAsset_Sheet1.Cells(SchALRow, 8).Text)
                    Else
                        textWriter.WriteElementString(STRVAR & "PinCode", sprImmovableAsset_Sheet1.Cells(SchALRow, 8).Text)
                    End If
                Else
                    ' Without a dash no country code can be taken, so CountryCode is written empty
                    ' and the postal code is written as PinCode.
                    textWriter.WriteElementString(STRVAR & "CountryCode", "")
                    textWriter.WriteElementString(STRVAR & "PinCode", sprImmovableAsset_Sheet1.Cells(SchALRow, 8).Text)
                End If
                ' This closes AddressAL. Amount then goes into ImmovableDetails as the raw cell
                ' text, not through Val.
                textWriter.WriteEndElement()
                textWriter.WriteElementString(STRVAR & "Amount", sprImmovableAsset_Sheet1.Cells(SchALRow, 9).Text)
                textWriter.WriteEndElement()
            Next
            ' MovableAsset reads fixed rows of column 1: rows 5 to 9 first, then rows 1 to 3. Rows
            ' 0 and 4 are not written here, although the sum tested above covers every row.
            textWriter.WriteStartElement(STRVAR & "MovableAsset")
            textWriter.WriteElementString(STRVAR & "DepositsInBank", Val(sprSchAL17_Sheet1.Cells(5, 1).Value))
            textWriter.WriteElementString(STRVAR & "SharesAndSecurities", Val(sprSchAL17_Sheet1.Cells(6, 1).Value))
            textWriter.WriteElementString(STRVAR & "InsurancePolicies", Val(sprSchAL17_Sheet1.Cells(7, 1).Value))
            textWriter.WriteElementString(STRVAR & "LoansAndAdvancesGiven", Val(sprSchAL17_Sheet1.Cells(8, 1).Value))
            textWriter.WriteElementString(STRVAR & "CashInHand", Val(sprSchAL17_Sheet1.Cells(9, 1).Value))
            ' The rows for jewellery, art and vehicles (1 to 3) are written after the rows for
            ' bank deposits through cash in hand, so the output order differs from the grid order.
            textWriter.WriteElementString(STRVAR & "JewelleryBullionEtc", Val(sprSchAL17_Sheet1.Cells(1, 1).Value))
            textWriter.WriteElementString(STRVAR & "ArchCollDrawPaintSulpArt", Val(sprSchAL17_Sheet1.Cells(2, 1).Value))
            textWriter.WriteElementString(STRVAR & "VehiclYachtsBoatsAircrafts", Val(sprSchAL17_Sheet1.Cells(3, 1).Value))
            textWriter.WriteEndElement()
            ' The liability comes from the same text box used in the condition above, and the
            ' close that follows ends ScheduleAL.
            textWriter.WriteElementString(STRVAR & "LiabilityInRelatAssets", Val(txtScheduleAL.Text))
            textWriter.WriteEndElement()
        End If
    End Sub
#End Region
End Class
