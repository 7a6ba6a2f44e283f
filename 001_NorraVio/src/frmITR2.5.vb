' Writes the foreign-income, tax-relief, foreign-asset, spouse-apportionment and asset/liability
' data of the ITR2 form as XML elements on a caller-supplied XmlTextWriter. It reads spreadsheet
' sheets and form controls in a fixed order: FSI, TR, FA, 5A, then AL. Each block is written only
' when its sheet has rows or its controls hold qualifying values, and every element name is
' prefixed with the STRVAR string. The FSI pass writes a "1" into column 9 of its sheet to mark
' consumed rows and blanks that column afterwards, so the grid changes during the call. Every
' element opened here is closed here, so the writer's open element is the same on return as on
' entry.
Imports System.IO
Imports System.Xml
Imports System.Xml.XPath

Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Emits the elements in the order they are written, so reordering calls reorders the output.
    ''' Cell values pass through Val, which yields 0 for blank or non-numeric text. Each numeric
    ''' result is handed straight to WriteElementString, relying on implicit conversion to String.
    ''' The writer must already be inside the parent element that should hold these blocks.
    ''' </summary>
    Private Sub GenerateScheduleFSITRFA5A(ByRef textWriter As XmlTextWriter, STRVAR As String)
        Dim k As Integer
        Dim TotalrowsFSI As Integer
        Dim TotalrowsTR As Integer
        Dim TotalRowFA As Integer
        ' Running per-country sums of the four FSI amount columns. They are reset for each new
        ' country block and written under TotalCountryWise.
        Dim TotalIncome As Double
        Dim TotalTxPaidIN As Double
        Dim TotalTaxPaidOut As Double
        Dim TotalTaxRelief As Double
        Dim TCountry As String
        Dim TCountry1 As String
        ' Row counters are Short, so a sheet with more than 32,767 non-empty rows would overflow
        ' the For loops that use j.
        Dim i As Short
        Dim j As Short
        ' Set to 1 when a head's row is found for the current country. When it stays 0, a
        ' zero-filled element is written instead, so all four head elements always appear in each
        ' country block.
        Dim flag As Integer
        flag = 0
        j = 0

        ' The FSI wrapper is opened only when the sheet has rows. An empty sheet produces no
        ' ItrScheduleFsiAy2014 element at all.
        If sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR & "ItrScheduleFsiAy2014")
            For j = 0 To sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1
                TotalIncome = 0
                TotalTxPaidIN = 0
                TotalTaxPaidOut = 0
                TotalTaxRelief = 0
                ' Column 9 is the "already consumed" marker, which is blank until a row is used
                ' below. TCountry1 briefly holds that marker and is later reused for country
                ' names.
                TCountry1 = sprITR2SchdFSI_Sheet1.Cells(j, 9).Text
                ' A row starts a new country block only if it names a country and has not been
                ' consumed by an earlier block. Example: with rows 0 (A, Salary), 1 (B, Salary)
                ' and 2 (A, Capital Gain), j=0 builds A from rows 0 and 2, j=1 builds B, and j=2
                ' is skipped because row 2 is already marked.
                If sprITR2SchdFSI_Sheet1.Cells(j, 0).Text <> "" And TCountry1 = "" Then
                    textWriter.WriteStartElement(STRVAR & "ScheduleFsiAy2014")
                    textWriter.WriteElementString(STRVAR & "CountryName", sprITR2SchdFSI_Sheet1.Cells(j, 0).Text)
                    ' The country name of the block's first row is the key that the four head
                    ' scans below match against column 0.
                    TCountry = sprITR2SchdFSI_Sheet1.Cells(j, 0).Text
                    textWriter.WriteElementString(STRVAR & "CountryCode", sprITR2SchdFSI_Sheet1.Cells(j, 1).Text)
                    textWriter.WriteElementString(STRVAR & "TaxIdentificationNo", sprITR2SchdFSI_Sheet1.Cells(j, 2).Text)
                    ' Row j is marked even when its column 3 holds none of the four heads, so such
                    ' a row only opens a block and is never revisited.
                    sprITR2SchdFSI_Sheet1.Cells(j, 9).Text = "1"
                    flag = 0
                    ' The scan starts at j, not at 0. Rows above j either belong to earlier blocks
                    ' or have a different country.
                    TotalrowsFSI = sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1
                    ' Only the first row of this country with head "Salary" is used, because of
                    ' Exit For. A second Salary row for the same country stays unmarked and later
                    ' opens a separate block for the same country.
                    For k = j To TotalrowsFSI
                        TCountry1 = sprITR2SchdFSI_Sheet1.Cells(k, 0).Text
                        ' Matching is exact string equality on both the country text and the head
                        ' text, so differences in spacing or case are treated as different
                        ' countries or heads.
                        If TCountry = TCountry1 And sprITR2SchdFSI_Sheet1.Cells(k, 3).Text = "Salary" Then
                            flag = 1
                            sprITR2SchdFSI_Sheet1.Cells(k, 9).Text = "1"
                            textWriter.WriteStartElement(STRVAR & "IncFromSal")
                            ' Each amount is both written and added to its running total, so
                            ' TotalCountryWise equals the sum of the heads found. Example: Salary
                            ' 100 and Capital Gain 50 give IncFrmOutsideInd 150.
                            textWriter.WriteElementString(STRVAR & "IncFrmOutsideInd", Val(sprITR2SchdFSI_Sheet1.Cells(k, 4).Value))
                            TotalIncome = TotalIncome + Val(sprITR2SchdFSI_Sheet1.Cells(k, 4).Value)
                            textWriter.WriteElementString(STRVAR & "TaxPaidOutsideInd", Val(sprITR2SchdFSI_Sheet1.Cells(k, 5).Value))
                            TotalTaxPaidOut = TotalTaxPaidOut + Val(sprITR2SchdFSI_Sheet1.Cells(k, 5).Value)
                            textWriter.WriteElementString(STRVAR & "TaxPayableinInd", Val(sprITR2SchdFSI_Sheet1.Cells(k, 6).Value))
                            TotalTxPaidIN = TotalTxPaidIN + Val(sprITR2SchdFSI_Sheet1.Cells(k, 6).Value)
                            textWriter.WriteElementString(STRVAR & "TaxReliefinInd", Val(sprITR2SchdFSI_Sheet1.Cells(k, 7).Value))
                            TotalTaxRelief = TotalTaxRelief + Val(sprITR2SchdFSI_Sheet1.Cells(k, 7).Value)
                            ' The DTAA relief column is written as raw text, not through Val, so
                            ' its content passes through unchanged.
                            textWriter.WriteElementString(STRVAR & "DTAAReliefUs90or90A", sprITR2SchdFSI_Sheet1.Cells(k, 8).Text)
                            textWriter.WriteEndElement()
                            Exit For
                        End If
                    Next k
                    ' No Salary row exists for this country, so a placeholder element with zero
                    ' amounts and an empty relief text is written. The totals are not changed.
                    If flag = 0 Then
                        textWriter.WriteStartElement(STRVAR & "IncFromSal")
                        textWriter.WriteElementString(STRVAR & "IncFrmOutsideInd", 0)
                        textWriter.WriteElementString(STRVAR & "TaxPaidOutsideInd", 0)
                        textWriter.WriteElementString(STRVAR & "TaxPayableinInd", 0)
                        textWriter.WriteElementString(STRVAR & "TaxReliefinInd", 0)
                        textWriter.WriteElementString(STRVAR & "DTAAReliefUs90or90A", "")
                        textWriter.WriteEndElement()
                    End If
                    ' The flag must be cleared before each head scan. Otherwise a hit in the
                    ' previous head would suppress this head's zero-filled placeholder.
                    flag = 0
                    TotalrowsFSI = sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1
                    For k = j To TotalrowsFSI
                        TCountry1 = sprITR2SchdFSI_Sheet1.Cells(k, 0).Text
                        ' Same first-match scan as Salary, for the "House Property" head,
                        ' producing IncFromHP.
                        If TCountry = TCountry1 And sprITR2SchdFSI_Sheet1.Cells(k, 3).Text = "House Property" Then
                            flag = 1
                            sprITR2SchdFSI_Sheet1.Cells(k, 9).Text = "1"
                            textWriter.WriteStartElement(STRVAR & "IncFromHP")
                            textWriter.WriteElementString(STRVAR & "IncFrmOutsideInd", Val(sprITR2SchdFSI_Sheet1.Cells(k, 4).Value))
                            TotalIncome = TotalIncome + Val(sprITR2SchdFSI_Sheet1.Cells(k, 4).Value)
                            textWriter.WriteElementString(STRVAR & "TaxPaidOutsideInd", Val(sprITR2SchdFSI_Sheet1.Cells(k, 5).Value))
                            TotalTaxPaidOut = TotalTaxPaidOut + Val(sprITR2SchdFSI_Sheet1.Cells(k, 5).Value)
                            textWriter.WriteElementString(STRVAR & "TaxPayableinInd", Val(sprITR2SchdFSI_Sheet1.Cells(k, 6).Value))
                            TotalTxPaidIN = TotalTxPaidIN + Val(sprITR2SchdFSI_Sheet1.Cells(k, 6).Value)
                            textWriter.WriteElementString(STRVAR & "TaxReliefinInd", Val(sprITR2SchdFSI_Sheet1.Cells(k, 7).Value))
                            TotalTaxRelief = TotalTaxRelief + Val(sprITR2SchdFSI_Sheet1.Cells(k, 7).Value)
                            textWriter.WriteElementString(STRVAR & "DTAAReliefUs90or90A", sprITR2SchdFSI_Sheet1.Cells(k, 8).Text)
                            textWriter.WriteEndElement()
                            Exit For
                        End If
                    Next k
                    If flag = 0 Then
                        textWriter.WriteStartElement(STRVAR & "IncFromHP")
                        textWriter.WriteElementString(STRVAR & "IncFrmOutsideInd", 0)
                        textWriter.WriteElementString(STRVAR & "TaxPaidOutsideInd", 0)
                        textWriter.WriteElementString(STRVAR & "TaxPayableinInd", 0)
                        textWriter.WriteElementString(STRVAR & "TaxReliefinInd", 0)
                        textWriter.WriteElementString(STRVAR & "DTAAReliefUs90or90A", "")
                        textWriter.WriteEndElement()
                    End If
                    ' Third head scan, for the "Capital Gain" head, producing IncCapGain.
                    flag = 0
                    TotalrowsFSI = sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1
                    For k = j To TotalrowsFSI
                        TCountry1 = sprITR2SchdFSI_Sheet1.Cells(k, 0).Text
                        If TCountry = TCountry1 And sprITR2SchdFSI_Sheet1.Cells(k, 3).Text = "Capital Gain" Then
                            flag = 1
                            sprITR2SchdFSI_Sheet1.Cells(k, 9).Text = "1"
                            textWriter.WriteStartElement(STRVAR & "IncCapGain")
                            textWriter.WriteElementString(STRVAR & "IncFrmOutsideInd", Val(sprITR2SchdFSI_Sheet1.Cells(k, 4).Value))
                            TotalIncome = TotalIncome + Val(sprITR2SchdFSI_Sheet1.Cells(k, 4).Value)
                            textWriter.WriteElementString(STRVAR & "TaxPaidOutsideInd", Val(sprITR2SchdFSI_Sheet1.Cells(k, 5).Value))
                            TotalTaxPaidOut = TotalTaxPaidOut + Val(sprITR2SchdFSI_Sheet1.Cells(k, 5).Value)
                            textWriter.WriteElementString(STRVAR & "TaxPayableinInd", Val(sprITR2SchdFSI_Sheet1.Cells(k, 6).Value))
                            TotalTxPaidIN = TotalTxPaidIN + Val(sprITR2SchdFSI_Sheet1.Cells(k, 6).Value)
                            textWriter.WriteElementString(STRVAR & "TaxReliefinInd", Val(sprITR2SchdFSI_Sheet1.Cells(k, 7).Value))
                            TotalTaxRelief = TotalTaxRelief + Val(sprITR2SchdFSI_Sheet1.Cells(k, 7).Value)
                            textWriter.WriteElementString(STRVAR & "DTAAReliefUs90or90A", sprITR2SchdFSI_Sheet1.Cells(k, 8).Text)
                            textWriter.WriteEndElement()
                            Exit For
                        End If
                    Next k
                    If flag = 0 Then
                        textWriter.WriteStartElement(STRVAR & "IncCapGain")
                        textWriter.WriteElementString(STRVAR & "IncFrmOutsideInd", 0)
                        textWriter.WriteElementString(STRVAR & "TaxPaidOutsideInd", 0)
                        textWriter.WriteElementString(STRVAR & "TaxPayableinInd", 0)
                        textWriter.WriteElementString(STRVAR & "TaxReliefinInd", 0)
                        textWriter.WriteElementString(STRVAR & "DTAAReliefUs90or90A", "")
                        textWriter.WriteEndElement()
                    End If
                    ' Fourth head scan, for the "Other Sources" head, producing IncOthSrc. The
                    ' four head elements always come in this order: Salary, House Property,
                    ' Capital Gain, Other Sources.
                    flag = 0
                    TotalrowsFSI = sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1
                    For k = j To TotalrowsFSI
                        TCountry1 = sprITR2SchdFSI_Sheet1.Cells(k, 0).Text
                        If TCountry = TCountry1 And sprITR2SchdFSI_Sheet1.Cells(k, 3).Text = "Other Sources" Then
                            flag = 1
                            sprITR2SchdFSI_Sheet1.Cells(k, 9).Text = "1"
                            textWriter.WriteStartElement(STRVAR & "IncOthSrc")
                            textWriter.WriteElementString(STRVAR & "IncFrmOutsideInd", Val(sprITR2SchdFSI_Sheet1.Cells(k, 4).Value))
                            TotalIncome = TotalIncome + Val(sprITR2SchdFSI_Sheet1.Cells(k, 4).Value)
                            textWriter.WriteElementString(STRVAR & "TaxPaidOutsideInd", Val(sprITR2SchdFSI_Sheet1.Cells(k, 5).Value))
                            TotalTaxPaidOut = TotalTaxPaidOut + Val(sprITR2SchdFSI_Sheet1.Cells(k, 5).Value)
                            textWriter.WriteElementString(STRVAR & "TaxPayableinInd", Val(sprITR2SchdFSI_Sheet1.Cells(k, 6).Value))
                            TotalTxPaidIN = TotalTxPaidIN + Val(sprITR2SchdFSI_Sheet1.Cells(k, 6).Value)
                            textWriter.WriteElementString(STRVAR & "TaxReliefinInd", Val(sprITR2SchdFSI_Sheet1.Cells(k, 7).Value))
                            TotalTaxRelief = TotalTaxRelief + Val(sprITR2SchdFSI_Sheet1.Cells(k, 7).Value)
                            textWriter.WriteElementString(STRVAR & "DTAAReliefUs90or90A", sprITR2SchdFSI_Sheet1.Cells(k, 8).Text)
                            textWriter.WriteEndElement()
                            Exit For
                        End If
                    Next k
                    If flag = 0 Then
                        textWriter.WriteStartElement(STRVAR & "IncOthSrc")
                        textWriter.WriteElementString(STRVAR & "IncFrmOutsideInd", 0)
                        textWriter.WriteElementString(STRVAR & "TaxPaidOutsideInd", 0)
                        textWriter.WriteElementString(STRVAR & "TaxPayableinInd", 0)
                        textWriter.WriteElementString(STRVAR & "TaxReliefinInd", 0)
                        textWriter.WriteElementString(STRVAR & "DTAAReliefUs90or90A", "")
                        textWriter.WriteEndElement()
                    End If
                    ' The country total is written after all four heads, using the sums built from
                    ' the rows actually found. Heads filled with zeros add nothing.
                    textWriter.WriteStartElement(STRVAR & "TotalCountryWise")
                    textWriter.WriteElementString(STRVAR & "IncFrmOutsideInd", TotalIncome)
                    textWriter.WriteElementString(STRVAR & "TaxPaidOutsideInd", TotalTaxPaidOut)
                    textWriter.WriteElementString(STRVAR & "TaxPayableinInd", TotalTxPaidIN)
                    textWriter.WriteElementString(STRVAR & "TaxReliefinInd", TotalTaxRelief)
                    textWriter.WriteEndElement() 'TotalCountryWise
                    textWriter.WriteEndElement() 'ScheduleFsiAy2014
                End If
            Next j
            textWriter.WriteEndElement() 'ItrScheduleFsiAy2014
        End If
        ' Blanks the consumed markers so the next export starts with every row unmarked. Without
        ' this, rows marked "1" by this call would be skipped as already used on a later call. It
        ' runs even when the FSI block was not written.
        For j = 0 To sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1
            sprITR2SchdFSI_Sheet1.Cells(j, 9).Text = ""
        Next j
        If sprITR2SchdTR_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR & "ScheduleTR1")
            ' Unlike FSI, each TR row becomes its own ScheduleTR element with no grouping or
            ' merging by country.
            For j = 0 To sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "ScheduleTR")
                textWriter.WriteElementString(STRVAR & "CountryName", sprITR2SchdTR_Sheet1.Cells(j, 0).Text)
                textWriter.WriteElementString(STRVAR & "CountryCode", sprITR2SchdTR_Sheet1.Cells(j, 1).Text)
                textWriter.WriteElementString(STRVAR & "TaxIdentificationNo", sprITR2SchdTR_Sheet1.Cells(j, 2).Text)
                textWriter.WriteElementString(STRVAR & "TaxPaidOutsideIndia", Val(sprITR2SchdTR_Sheet1.Cells(j, 3).Value))
                textWriter.WriteElementString(STRVAR & "TaxReliefOutsideIndia", Val(sprITR2SchdTR_Sheet1.Cells(j, 4).Value))
                ' ReliefClaimedUsSection is left out entirely when the cell is blank, rather than
                ' written as an empty element.
                If sprITR2SchdTR_Sheet1.Cells(j, 5).Text <> "" Then
                    textWriter.WriteElementString(STRVAR & "ReliefClaimedUsSection", sprITR2SchdTR_Sheet1.Cells(j, 5).Text)
                End If
                textWriter.WriteEndElement() 'ScheduleTR
            Next j
            ' The schedule totals come from text boxes on the form, not from summing the TR rows,
            ' so they match the rows only if those boxes were filled consistently.
            textWriter.WriteElementString(STRVAR & "TotalTaxPaidOutsideIndia", Val(txtTotTaxOnFSI.Text))
            textWriter.WriteElementString(STRVAR & "TotalTaxReliefOutsideIndia", Val(txtTxReliefUS90A.Text))

            textWriter.WriteElementString(STRVAR & "TaxReliefOutsideIndiaDTAA", Val(txtTotIncDTAAppl.Text))
            textWriter.WriteElementString(STRVAR & "TaxReliefOutsideIndiaNotDTAA", Val(txtTotIncDTANotAppl.Text))
            'added on 21st July 2012 for e-filling 2.06
            If cboTR.Text = "Yes" Then
                textWriter.WriteElementString(STRVAR & "TaxPaidOutsideIndFlg", "YES")
                textWriter.WriteElementString(STRVAR & "AmtTaxRefunded", txtTotalTaxRefund.Text)
                textWriter.WriteElementString(STRVAR & "AssmtYrTaxRelief", txtTaxReliefAY.Text)
            ElseIf cboTR.Text = "No" Then
                textWriter.WriteElementString(STRVAR & "TaxPaidOutsideIndFlg", "NO")
            End If
            textWriter.WriteEndElement() 'ScheduleTR1
        End If
        ' ScheduleFA opens if any of the six sheets A to F has rows. Sheet G is not part of this
        ' test, so G rows are written only when at least one of A to F also has rows.
        If sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0 Or sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0 Or sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0 Or sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0 Or sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0 Or sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR & "ScheduleFA")
            ' Each FA sheet writes one Details element per non-empty row, in row order. A sheet
            ' with no rows contributes nothing inside ScheduleFA.
            If sprSchITR2FAA_Sheet1.NonEmptyRowCount <> 0 Then
                For j = 0 To sprSchITR2FAA_Sheet1.NonEmptyRowCount - 1
                    textWriter.WriteStartElement(STRVAR & "DetailsForiegnBank")
                    textWriter.WriteElementString(STRVAR & "CountryName", sprSchITR2FAA_Sheet1.Cells(j, 0).Text)
                    textWriter.WriteElementString(STRVAR & "CountryCode", sprSchITR2FAA_Sheet1.Cells(j, 1).Text)
                    'Added on 25 March 2015 for CR-16
                    textWriter.WriteElementString(STRVAR & "ZipCode", sprSchITR2FAA_Sheet1.Cells(j, 13).Text.Trim)
                    textWriter.WriteElementString(STRVAR & "Bankname", sprSchITR2FAA_Sheet1.Cells(j, 2).Text.Trim)
                    textWriter.WriteElementString(STRVAR & "AddressOfBank", sprSchITR2FAA_Sheet1.Cells(j, 3).Text.Trim)
                    textWriter.WriteElementString(STRVAR & "NameAsInAccount", sprSchITR2FAA_Sheet1.Cells(j, 4).Text)

                    ' Maps the grid's display text to the coded values written out. The literal
                    ' "BENIFICIARY" is written exactly as shown. Any unlisted text, including
                    ' blank, produces an empty OwnerStatus element rather than omitting it.
                    Select Case sprSchITR2FAA_Sheet1.Cells(j, 5).Text
                        Case "Owner"
                            textWriter.WriteElementString(STRVAR & "OwnerStatus", "OWNER")
                        Case "Beneficial owner"
                            textWriter.WriteElementString(STRVAR & "OwnerStatus", "BENEFICIAL_OWNER")
                        Case "Beneficiary"
                            textWriter.WriteElementString(STRVAR & "OwnerStatus", "BENIFICIARY")
                        Case Else
                            textWriter.WriteElementString(STRVAR & "OwnerStatus", "")
                    End Select
                    textWriter.WriteElementString(STRVAR & "ForeignAccountNumber", sprSchITR2FAA_Sheet1.Cells(j, 6).Text)
                    'added on 13 May 2015 for CR-18
                    textWriter.WriteElementString(STRVAR & "IBANSWIFTCode", sprSchITR2FAA_Sheet1.Cells(j, 14).Text)
                    ' A cell that parses as a date is written as yyyy-MM-dd. Anything else,
                    ' including blank, gives an empty AccOpenDate element. IsDate and CDate read
                    ' the text using the current culture's date rules.
                    If IsDate(sprSchITR2FAA_Sheet1.Cells(j, 7).Text) Then
                        textWriter.WriteElementString(STRVAR & "AccOpenDate", CDate(sprSchITR2FAA_Sheet1.Cells(j, 7).Text).ToString("yyyy-MM-dd"))
                    Else
                        textWriter.WriteElementString(STRVAR & "AccOpenDate", "")
                    End If
                    textWriter.WriteElementString(STRVAR & "PeakBalanceDuringYear", Val(sprSchITR2FAA_Sheet1.Cells(j, 8).Value))
                    textWriter.WriteElementString(STRVAR & "IntrstAccured", Val(sprSchITR2FAA_Sheet1.Cells(j, 9).Value))
                    textWriter.WriteElementString(STRVAR & "IntrstTaxAmt", Val(sprSchITR2FAA_Sheet1.Cells(j, 10).Value))
                    ' Scheduled text fields are trimmed of surrounding spaces, while amount fields
                    ' go through Val and become 0 when blank.
                    textWriter.WriteElementString(STRVAR & "IntrstTaxSch", Microsoft.VisualBasic.Trim(sprSchITR2FAA_Sheet1.Cells(j, 11).Text))
                    textWriter.WriteElementString(STRVAR & "IntrstTaxSchNo", Microsoft.VisualBasic.Trim(sprSchITR2FAA_Sheet1.Cells(j, 12).Text))
                    textWriter.WriteEndElement() 'DetailsForiegnBank
                Next j
            End If
            If sprITR2SchFAB_Sheet1.NonEmptyRowCount <> 0 Then
                For j = 0 To sprITR2SchFAB_Sheet1.NonEmptyRowCount - 1
                    textWriter.WriteStartElement(STRVAR & "DetailsFinancialInterest")
                    textWriter.WriteElementString(STRVAR & "CountryName", sprITR2SchFAB_Sheet1.Cells(j, 0).Text)
                    textWriter.WriteElementString(STRVAR & "CountryCode", sprITR2SchFAB_Sheet1.Cells(j, 1).Text)
                    'Added on 25 March 2015 for CR-16
                    textWriter.WriteElementString(STRVAR & "ZipCode", sprITR2SchFAB_Sheet1.Cells(j, 13).Text)
                    ' NatureOfEntity is omitted when blank. The other FAB fields are always
                    ' written, even when empty.
                    If sprITR2SchFAB_Sheet1.Cells(j, 2).Text <> "" Then
                        textWriter.WriteElementString(STRVAR & "NatureOfEntity", sprITR2SchFAB_Sheet1.Cells(j, 2).Text.Trim)
                    End If
                    textWriter.WriteElementString(STRVAR & "NameOfEntity", sprITR2SchFAB_Sheet1.Cells(j, 3).Text)
                    textWriter.WriteElementString(STRVAR & "AddressOfEntity", sprITR2SchFAB_Sheet1.Cells(j, 4).Text)
                    ' Same display-to-code mapping as OwnerStatus, except that "Direct" maps to
                    ' DIRECT instead of "Owner" to OWNER.
                    Select Case sprITR2SchFAB_Sheet1.Cells(j, 5).Text
                        Case "Direct"
                            textWriter.WriteElementString(STRVAR & "NatureOfInt", "DIRECT")
                        Case "Beneficial owner"
                            textWriter.WriteElementString(STRVAR & "NatureOfInt", "BENEFICIAL_OWNER")
                        Case "Beneficiary"
                            textWriter.WriteElementString(STRVAR & "NatureOfInt", "BENIFICIARY")
                        Case Else
                            textWriter.WriteElementString(STRVAR & "NatureOfInt", "")
                    End Select
                    ' Date handling is the same as for AccOpenDate: valid dates become yyyy-MM-dd
                    ' and anything else becomes an empty DateHeld.
                    If IsDate(sprITR2SchFAB_Sheet1.Cells(j, 6).Text) Then
                        textWriter.WriteElementString(STRVAR & "DateHeld", CDate(sprITR2SchFAB_Sheet1.Cells(j, 6).Text).ToString("yyyy-MM-dd"))
                    Else
                        textWriter.WriteElementString(STRVAR & "DateHeld", "")
                    End If
                    textWriter.WriteElementString(STRVAR & "TotalInvestment", Val(sprITR2SchFAB_Sheet1.Cells(j, 7).Value))
                    textWriter.WriteElementString(STRVAR & "IncFromInt", Val(sprITR2SchFAB_Sheet1.Cells(j, 8).Value))
                    textWriter.WriteElementString(STRVAR & "NatureOfInc", Microsoft.VisualBasic.Trim(sprITR2SchFAB_Sheet1.Cells(j, 9).Text))
                    textWriter.WriteElementString(STRVAR & "IncTaxAmt", Val(sprITR2SchFAB_Sheet1.Cells(j, 10).Value))
                    textWriter.WriteElementString(STRVAR & "IncTaxSch", Microsoft.VisualBasic.Trim(sprITR2SchFAB_Sheet1.Cells(j, 11).Text.Trim))
                    textWriter.WriteElementString(STRVAR & "IncTaxSchNo", Microsoft.VisualBasic.Trim(sprITR2SchFAB_Sheet1.Cells(j, 12).Text.Trim))
                    textWriter.WriteEndElement() 'DetailsFinancialInterest

                Next j
            End If
            If sprITR2SchFAC_Sheet1.NonEmptyRowCount <> 0 Then
                For j = 0 To sprITR2SchFAC_Sheet1.NonEmptyRowCount - 1
                    textWriter.WriteStartElement(STRVAR & "DetailsImmovableProperty")
                    textWriter.WriteElementString(STRVAR & "CountryName", sprITR2SchFAC_Sheet1.Cells(j, 0).Text)
                    textWriter.WriteElementString(STRVAR & "CountryCode", sprITR2SchFAC_Sheet1.Cells(j, 1).Text)
                    'Added on 25 March 2015 for CR-16
                    textWriter.WriteElementString(STRVAR & "ZipCode", sprITR2SchFAC_Sheet1.Cells(j, 11).Text)
                    ' AddressOfProperty is written only when non-blank. FAC's zip code sits in
                    ' column 11, not 13 as on the A and B sheets.
                    If sprITR2SchFAC_Sheet1.Cells(j, 2).Text <> "" Then
                        textWriter.WriteElementString(STRVAR & "AddressOfProperty", sprITR2SchFAC_Sheet1.Cells(j, 2).Text)
                    End If
                    ' The ownership mapping is identical to the one used for FAB's NatureOfInt,
                    ' but it is written under the element name Ownership.
                    Select Case sprITR2SchFAC_Sheet1.Cells(j, 3).Text
                        Case "Direct"
                            textWriter.WriteElementString(STRVAR & "Ownership", "DIRECT")
                        Case "Beneficial owner"
                            textWriter.WriteElementString(STRVAR & "Ownership", "BENEFICIAL_OWNER")
                        Case "Beneficiary"
                            textWriter.WriteElementString(STRVAR & "Ownership", "BENIFICIARY")
                        Case Else
                            textWriter.WriteElementString(STRVAR & "Ownership", "")
                    End Select
                    If IsDate(sprITR2SchFAC_Sheet1.Cells(j, 4).Text) Then
                        textWriter.WriteElementString(STRVAR & "DateOfAcq", CDate(sprITR2SchFAC_Sheet1.Cells(j, 4).Text).ToString("yyyy-MM-dd"))
                    Else
                        textWriter.WriteElementString(STRVAR & "DateOfAcq", "")
                    End If
                    textWriter.WriteElementString(STRVAR & "TotalInvestment", Val(sprITR2SchFAC_Sheet1.Cells(j, 5).Value))
                    textWriter.WriteElementString(STRVAR & "IncDrvProperty", Val(sprITR2SchFAC_Sheet1.Cells(j, 6).Value))
                    textWriter.WriteElementString(STRVAR & "NatureOfInc", Microsoft.VisualBasic.Trim(sprITR2SchFAC_Sheet1.Cells(j, 7).Text))
                    textWriter.WriteElementString(STRVAR & "IncTaxAmt", Val(sprITR2SchFAC_Sheet1.Cells(j, 8).Value))
                    textWriter.WriteElementString(STRVAR & "IncTaxSch", Microsoft.VisualBasic.Trim(sprITR2SchFAC_Sheet1.Cells(j, 9).Text))
                    textWriter.WriteElementString(STRVAR & "IncTaxSchNo", Microsoft.VisualBasic.Trim(sprITR2SchFAC_Sheet1.Cells(j, 10).Text))
                    textWriter.WriteEndElement() 'DetailsImmovableProperty

                Next j
            End If
            If sprITR2SchFAD_Sheet1.NonEmptyRowCount <> 0 Then
                For j = 0 To sprITR2SchFAD_Sheet1.NonEmptyRowCount - 1
                    textWriter.WriteStartElement(STRVAR & "DetailsOthAssets")
                    textWriter.WriteElementString(STRVAR & "CountryName", sprITR2SchFAD_Sheet1.Cells(j, 0).Text)
                    textWriter.WriteElementString(STRVAR & "CountryCode", sprITR2SchFAD_Sheet1.Cells(j, 1).Text)
                    'Added on 25 March 2015 for CR-16
                    textWriter.WriteElementString(STRVAR & "ZipCode", sprITR2SchFAD_Sheet1.Cells(j, 11).Text)
                    ' For other assets, NatureOfAsset is always written, even when blank, unlike
                    ' FAB's optional NatureOfEntity.
                    textWriter.WriteElementString(STRVAR & "NatureOfAsset", sprITR2SchFAD_Sheet1.Cells(j, 2).Text)
                    Select Case sprITR2SchFAD_Sheet1.Cells(j, 3).Text
                        Case "Direct"
                            textWriter.WriteElementString(STRVAR & "Ownership", "DIRECT")
                        Case "Beneficial owner"
                            textWriter.WriteElementString(STRVAR & "Ownership", "BENEFICIAL_OWNER")
                        Case "Beneficiary"
                            textWriter.WriteElementString(STRVAR & "Ownership", "BENIFICIARY")
                        Case Else
                            textWriter.WriteElementString(STRVAR & "Ownership", "")
                    End Select
                    If IsDate(sprITR2SchFAD_Sheet1.Cells(j, 4).Text) Then
                        textWriter.WriteElementString(STRVAR & "DateOfAcq", CDate(sprITR2SchFAD_Sheet1.Cells(j, 4).Text).ToString("yyyy-MM-dd"))
                    Else
                        textWriter.WriteElementString(STRVAR & "DateOfAcq", "")
                    End If

                    textWriter.WriteElementString(STRVAR & "TotalInvestment", Val(sprITR2SchFAD_Sheet1.Cells(j, 5).Value))
                    textWriter.WriteElementString(STRVAR & "IncDrvAsset", Val(sprITR2SchFAD_Sheet1.Cells(j, 6).Value))
                    textWriter.WriteElementString(STRVAR & "NatureOfInc", Microsoft.VisualBasic.Trim(sprITR2SchFAD_Sheet1.Cells(j, 7).Text))
                    textWriter.WriteElementString(STRVAR & "IncTaxAmt", Val(sprITR2SchFAD_Sheet1.Cells(j, 8).Value))
                    textWriter.WriteElementString(STRVAR & "IncTaxSch", Microsoft.VisualBasic.Trim(sprITR2SchFAD_Sheet1.Cells(j, 9).Text))
                    textWriter.WriteElementString(STRVAR & "IncTaxSchNo", Microsoft.VisualBasic.Trim(sprITR2SchFAD_Sheet1.Cells(j, 10).Text))
                    textWriter.WriteEndElement() 'DetailsOthAssets
                Next
            End If
            'Added on 14-01-2018 for CR no 2-1249
            If sprITR2SchFAE_Sheet1.NonEmptyRowCount <> 0 Then
                For j = 0 To sprITR2SchFAE_Sheet1.NonEmptyRowCount - 1
                    textWriter.WriteStartElement(STRVAR & "DetailsOfAccntsHvngSigningAuth")
                    textWriter.WriteElementString(STRVAR & "NameOfInstitution", Microsoft.VisualBasic.Trim(sprITR2SchFAE_Sheet1.Cells(j, 0).Text))
                    textWriter.WriteElementString(STRVAR & "AddressOfInstitution", Microsoft.VisualBasic.Trim(sprITR2SchFAE_Sheet1.Cells(j, 1).Text))
                    'split in AY 2017-18
                    If strAY >= "2017-18" Then
                        textWriter.WriteElementString(STRVAR & "CountryName", Microsoft.VisualBasic.Trim(sprITR2SchFAE_Sheet1.Cells(j, 10).Text))
                        textWriter.WriteElementString(STRVAR & "CountryCode", Microsoft.VisualBasic.Trim(sprITR2SchFAE_Sheet1.Cells(j, 11).Text))
                        textWriter.WriteElementString(STRVAR & "ZipCode", Microsoft.VisualBasic.Trim(sprITR2SchFAE_Sheet1.Cells(j, 12).Text))
                    End If
                    textWriter.WriteElementString(STRVAR & "NameMentionedInAccnt", Microsoft.VisualBasic.Trim(sprITR2SchFAE_Sheet1.Cells(j, 2).Text))
                    textWriter.WriteElementString(STRVAR & "InstitutionAccountNumber", Microsoft.VisualBasic.Trim(sprITR2SchFAE_Sheet1.Cells(j, 3).Text))
                    textWriter.WriteElementString(STRVAR & "PeakBalanceOrInvestment", Val(sprITR2SchFAE_Sheet1.Cells(j, 4).Value))
                    ' Only the exact text "Yes" yields Y. Any other value, including "yes" or
                    ' blank, yields N.
                    If sprITR2SchFAE_Sheet1.Cells(j, 5).Text = "Yes" Then
                        textWriter.WriteElementString(STRVAR & "IncAccuredTaxFlag", "Y")
                    Else
                        textWriter.WriteElementString(STRVAR & "IncAccuredTaxFlag", "N")
                    End If
                    textWriter.WriteElementString(STRVAR & "IncAccuredInAcc", Val(sprITR2SchFAE_Sheet1.Cells(j, 6).Value))

                    textWriter.WriteElementString(STRVAR & "IncOfferedAmt", Val(sprITR2SchFAE_Sheet1.Cells(j, 7).Value))
                    textWriter.WriteElementString(STRVAR & "IncOfferedSch", Microsoft.VisualBasic.Trim(sprITR2SchFAE_Sheet1.Cells(j, 8).Text))
                    textWriter.WriteElementString(STRVAR & "IncOfferedSchNo", Microsoft.VisualBasic.Trim(sprITR2SchFAE_Sheet1.Cells(j, 9).Text))

                    textWriter.WriteEndElement() 'DetailsOfAccntsHvngSigningAuth
                Next
            End If
            'Added on 14-01-2018 for CR no 2-1249
            If sprITR2SchFAF_Sheet1.NonEmptyRowCount <> 0 Then
                For j = 0 To sprITR2SchFAF_Sheet1.NonEmptyRowCount - 1
                    textWriter.WriteStartElement(STRVAR & "DetailsOfTrustOutIndiaTrustee")
                    textWriter.WriteElementString(STRVAR & "CountryName", Microsoft.VisualBasic.Trim(sprITR2SchFAF_Sheet1.Cells(j, 0).Text))
                    textWriter.WriteElementString(STRVAR & "CountryCode", Microsoft.VisualBasic.Trim(sprITR2SchFAF_Sheet1.Cells(j, 1).Text))
                    ' The trust sheet keeps its zip code in column 16, after all other data
                    ' columns.
                    textWriter.WriteElementString(STRVAR & "ZipCode", Microsoft.VisualBasic.Trim(sprITR2SchFAF_Sheet1.Cells(j, 16).Text))
                    textWriter.WriteElementString(STRVAR & "NameOfTrust", Microsoft.VisualBasic.Trim(sprITR2SchFAF_Sheet1.Cells(j, 2).Text))
                    textWriter.WriteElementString(STRVAR & "AddressOfTrust", Microsoft.VisualBasic.Trim(sprITR2SchFAF_Sheet1.Cells(j, 3).Text))
                    textWriter.WriteElementString(STRVAR & "NameOfOtherTrustees", Microsoft.VisualBasic.Trim(sprITR2SchFAF_Sheet1.Cells(j, 4).Text))
                    textWriter.WriteElementString(STRVAR & "AddressOfOtherTrustees", Microsoft.VisualBasic.Trim(sprITR2SchFAF_Sheet1.Cells(j, 5).Text))
                    textWriter.WriteElementString(STRVAR & "NameOfSettlor", Microsoft.VisualBasic.Trim(sprITR2SchFAF_Sheet1.Cells(j, 6).Text))
                    textWriter.WriteElementString(STRVAR & "AddressOfSettlor", Microsoft.VisualBasic.Trim(sprITR2SchFAF_Sheet1.Cells(j, 7).Text))
                    textWriter.WriteElementString(STRVAR & "NameOfBeneficiaries", Microsoft.VisualBasic.Trim(sprITR2SchFAF_Sheet1.Cells(j, 8).Text))
                    textWriter.WriteElementString(STRVAR & "AddressOfBeneficiaries", Microsoft.VisualBasic.Trim(sprITR2SchFAF_Sheet1.Cells(j, 9).Text))
                    If IsDate(sprITR2SchFAF_Sheet1.Cells(j, 10).Text) Then
                        textWriter.WriteElementString(STRVAR & "DateHeld", CDate(sprITR2SchFAF_Sheet1.Cells(j, 10).Text).ToString("yyyy-MM-dd"))
                    Else
                        textWriter.WriteElementString(STRVAR & "DateHeld", "")
                    End If
                    ' Unlike FAE, this test upper-cases the cell first, so "yes", "Yes" and "YES"
                    ' all yield Y. Anything else yields N.
                    If Microsoft.VisualBasic.UCase(sprITR2SchFAF_Sheet1.Cells(j, 11).Text) = "YES" Then
                        textWriter.WriteElementString(STRVAR & "IncDrvTaxFlag", "Y")
                    Else
                        textWriter.WriteElementString(STRVAR & "IncDrvTaxFlag", "N")
                    End If
                    textWriter.WriteElementString(STRVAR & "IncDrvFromTrust", Val(sprITR2SchFAF_Sheet1.Cells(j, 12).Value))
                    textWriter.WriteElementString(STRVAR & "IncOfferedAmt", Val(sprITR2SchFAF_Sheet1.Cells(j, 13).Value))
                    textWriter.WriteElementString(STRVAR & "IncOfferedSch", Microsoft.VisualBasic.Trim(sprITR2SchFAF_Sheet1.Cells(j, 14).Text))
                    textWriter.WriteElementString(STRVAR & "IncOfferedSchNo", Microsoft.VisualBasic.Trim(sprITR2SchFAF_Sheet1.Cells(j, 15).Text))
                    textWriter.WriteEndElement() 'DetailsOfTrustOutIndiaTrustee
                Next
            End If
            'Added on 14-01-2018 for CR no 2-1249
            For j = 0 To sprITR2SchFAG_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DetailsOfOthSourcesIncOutsideIndia")
                textWriter.WriteElementString(STRVAR & "CountryName", Microsoft.VisualBasic.Trim(sprITR2SchFAG_Sheet1.Cells(j, 0).Text))
                textWriter.WriteElementString(STRVAR & "CountryCode", Microsoft.VisualBasic.Trim(sprITR2SchFAG_Sheet1.Cells(j, 1).Text))
                ' Sheet G's zip code is in column 10.
                textWriter.WriteElementString(STRVAR & "ZipCode", Microsoft.VisualBasic.Trim(sprITR2SchFAG_Sheet1.Cells(j, 10).Text))
                textWriter.WriteElementString(STRVAR & "NameOfPerson", Microsoft.VisualBasic.Trim(sprITR2SchFAG_Sheet1.Cells(j, 2).Text))
                textWriter.WriteElementString(STRVAR & "AddressOfPerson", Microsoft.VisualBasic.Trim(sprITR2SchFAG_Sheet1.Cells(j, 3).Text))
                textWriter.WriteElementString(STRVAR & "IncDerived", Val(sprITR2SchFAG_Sheet1.Cells(j, 4).Value))
                textWriter.WriteElementString(STRVAR & "NatureOfInc", Microsoft.VisualBasic.Trim(sprITR2SchFAG_Sheet1.Cells(j, 5).Text))
                ' The same case-insensitive YES test as the trust sheet.
                If Microsoft.VisualBasic.UCase(sprITR2SchFAG_Sheet1.Cells(j, 6).Text) = "YES" Then
                    textWriter.WriteElementString(STRVAR & "IncDrvTaxFlag", "Y")
                Else
                    textWriter.WriteElementString(STRVAR & "IncDrvTaxFlag", "N")
                End If

                ' The offered amount is written as trimmed text, not through Val. A blank cell
                ' gives an empty element instead of 0, and non-numeric text passes through
                ' unchanged.
                textWriter.WriteElementString(STRVAR & "IncOfferedAmt", Microsoft.VisualBasic.Trim(sprITR2SchFAG_Sheet1.Cells(j, 7).Text))
                textWriter.WriteElementString(STRVAR & "IncOfferedSch", Microsoft.VisualBasic.Trim(sprITR2SchFAG_Sheet1.Cells(j, 8).Text))
                textWriter.WriteElementString(STRVAR & "IncOfferedSchNo", Microsoft.VisualBasic.Trim(sprITR2SchFAG_Sheet1.Cells(j, 9).Text))
                textWriter.WriteEndElement() 'DetailsOfOthSourcesIncOutsideIndia
            Next
            textWriter.WriteEndElement() 'ScheduleFA
        End If
        'Added on 26 Feb 2018
        If cboSch5A.Text = "Yes" Then
            textWriter.WriteStartElement(STRVAR & "Schedule5A2014")
            ' Cells are read at fixed positions. Row 0 column 2 holds the spouse's name and row 1
            ' column 2 the PAN, while rows 3, 5, 6 and 7 hold the income heads in columns 2 to 5.
            ' Rows 2 and 4 are never read.
            textWriter.WriteElementString(STRVAR & "NameOfSpouse", sprITR2Sch5A_Sheet1.Cells(0, 2).Text)
            textWriter.WriteElementString(STRVAR & "PANOfSpouse", sprITR2Sch5A_Sheet1.Cells(1, 2).Text)
            ' Each head writes four amounts from columns 2 to 5 of its row. Example: row 3 with
            ' values 1000, 500, 100 and 50 produces IncRecvdUndHead 1000, AmtApprndOfSpouse 500,
            ' AmtTDSDeducted 100 and TDSApprndOfSpouse 50.
            textWriter.WriteStartElement(STRVAR & "HPHeadIncome")
            textWriter.WriteElementString(STRVAR & "IncRecvdUndHead", Val(sprITR2Sch5A_Sheet1.Cells(3, 2).Value))
            textWriter.WriteElementString(STRVAR & "AmtApprndOfSpouse", Val(sprITR2Sch5A_Sheet1.Cells(3, 3).Value))
            textWriter.WriteElementString(STRVAR & "AmtTDSDeducted", Val(sprITR2Sch5A_Sheet1.Cells(3, 4).Value))
            textWriter.WriteElementString(STRVAR & "TDSApprndOfSpouse", Val(sprITR2Sch5A_Sheet1.Cells(3, 5).Value))
            textWriter.WriteEndElement() 'HPHeadIncome
            textWriter.WriteStartElement(STRVAR & "CapGainHeadIncome")
            textWriter.WriteElementString(STRVAR & "IncRecvdUndHead", Val(sprITR2Sch5A_Sheet1.Cells(5, 2).Value))
            textWriter.WriteElementString(STRVAR & "AmtApprndOfSpouse", Val(sprITR2Sch5A_Sheet1.Cells(5, 3).Value))
            textWriter.WriteElementString(STRVAR & "AmtTDSDeducted", Val(sprITR2Sch5A_Sheet1.Cells(5, 4).Value))
            textWriter.WriteElementString(STRVAR & "TDSApprndOfSpouse", Val(sprITR2Sch5A_Sheet1.Cells(5, 5).Value))
            textWriter.WriteEndElement() 'CapGainHeadIncome
            textWriter.WriteStartElement(STRVAR & "OtherSourcesHeadIncome")
            textWriter.WriteElementString(STRVAR & "IncRecvdUndHead", Val(sprITR2Sch5A_Sheet1.Cells(6, 2).Value))
            textWriter.WriteElementString(STRVAR & "AmtApprndOfSpouse", Val(sprITR2Sch5A_Sheet1.Cells(6, 3).Value))
            textWriter.WriteElementString(STRVAR & "AmtTDSDeducted", Val(sprITR2Sch5A_Sheet1.Cells(6, 4).Value))
            textWriter.WriteElementString(STRVAR & "TDSApprndOfSpouse", Val(sprITR2Sch5A_Sheet1.Cells(6, 5).Value))
            textWriter.WriteEndElement() 'OtherSourcesHeadIncome
            ' The total row is read from row 7 of the grid as entered. The three heads above are
            ' not summed here.
            textWriter.WriteStartElement(STRVAR & "TotalHeadIncome")
            textWriter.WriteElementString(STRVAR & "IncRecvdUndHead", Val(sprITR2Sch5A_Sheet1.Cells(7, 2).Value))
            textWriter.WriteElementString(STRVAR & "AmtApprndOfSpouse", Val(sprITR2Sch5A_Sheet1.Cells(7, 3).Value))
            textWriter.WriteElementString(STRVAR & "AmtTDSDeducted", Val(sprITR2Sch5A_Sheet1.Cells(7, 4).Value))
            textWriter.WriteElementString(STRVAR & "TDSApprndOfSpouse", Val(sprITR2Sch5A_Sheet1.Cells(7, 5).Value))
            textWriter.WriteEndElement() 'TotalHeadIncome
            ' Closes Schedule5A2014, the outer element opened at the start of this block.
            textWriter.WriteEndElement()
        End If
        'Added on 14-01-2018
        Dim TotalLiabilityDirectlyRelated As Double
        ' Sums column 1 over every non-empty row of the AL sheet. Those are the same cells later
        ' written as movable assets, so any non-zero amount there makes the sum non-zero. Example:
        ' a cash value of 10,000 alone gives 10,000.
        For j = 0 To sprSchAL17_Sheet1.NonEmptyRowCount - 1
            TotalLiabilityDirectlyRelated += Val(sprSchAL17_Sheet1.Cells(j, 1).Value)
        Next
        ' ScheduleAL is written if any one test holds: income above 5,000,000, a non-zero
        ' liability box, a non-zero column-1 sum, or any immovable-asset rows. Example: income
        ' 4,000,000 with only cash 10,000 entered still writes the schedule.
        If Val(txtBalanceTotalIncome.Text) > 5000000 Or
          Val(txtScheduleAL.Text) <> 0 Or
          TotalLiabilityDirectlyRelated <> 0 Or
          sprImmovableAsset_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR & "ScheduleAL")
            ' ImmovableFlag is written first and unconditionally. Only an exact "Yes" gives Y, and
            ' every other value gives N, even when immovable rows exist.
            If cboImmovableFlag.Text = "Yes" Then textWriter.WriteElementString(STRVAR & "ImmovableFlag", "Y") Else textWriter.WriteElementString(STRVAR & "ImmovableFlag", "N")
            For j = 0 To sprImmovableAsset_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "ImmovableDetails")
                textWriter.WriteElementString(STRVAR & "Description", sprImmovableAsset_Sheet1.Cells(j, 0).Text.Trim)

                textWriter.WriteStartElement(STRVAR & "AddressAL")
                textWriter.WriteElementString(STRVAR & "ResidenceNo", sprImmovableAsset_Sheet1.Cells(j, 1).Text)
                ' ResidenceName and RoadOrStreet are written only when non-blank. The other
                ' address parts are always written, even when empty.
                If sprImmovableAsset_Sheet1.Cells(j, 2).Text <> "" Then textWriter.WriteElementString(STRVAR & "ResidenceName", sprImmovableAsset_Sheet1.Cells(j, 2).Text)
                If sprImmovableAsset_Sheet1.Cells(j, 3).Text <> "" Then textWriter.WriteElementString(STRVAR & "RoadOrStreet", sprImmovableAsset_Sheet1.Cells(j, 3).Text)
                textWriter.WriteElementString(STRVAR & "LocalityOrArea", sprImmovableAsset_Sheet1.Cells(j, 4).Text)
                textWriter.WriteElementString(STRVAR & "CityOrTownOrDistrict", sprImmovableAsset_Sheet1.Cells(j, 5).Text)
                ' The state text goes through EncodeState, and its return value is what gets
                ' written as StateCode.
                textWriter.WriteElementString(STRVAR & "StateCode", EncodeState(sprImmovableAsset_Sheet1.Cells(j, 6).Text))
                ' Country cells are expected as "name-code". The part after the first hyphen
                ' becomes CountryCode; for "A-B-C" only "B" is used.
                If sprImmovableAsset_Sheet1.Cells(j, 7).Text.Contains("-") Then
                    textWriter.WriteElementString(STRVAR & "CountryCode", Split(sprImmovableAsset_Sheet1.Cells(j, 7).Text, "-")(1))
                    ' A code of exactly "91" makes column 8 a PinCode; any other code makes it a
                    ' ZipCode. Example: "X-91" gives PinCode, while "X-1" gives ZipCode.
                    If Split(sprImmovableAsset_Sheet1.Cells(j, 7).Text, "-")(1) <> "91" Then textWriter.WriteElementString(STRVAR & "ZipCode", sprImmovableAsset_Sheet1.Cells(j, 8).Text) Else textWriter.WriteElementString(STRVAR & "PinCode", sprImmovableAsset_Sheet1.Cells(j, 8).Text)
                Else
                    ' Without a hyphen the country code is written empty and column 8 is treated
                    ' as a PinCode.
                    textWriter.WriteElementString(STRVAR & "CountryCode", "")
                    textWriter.WriteElementString(STRVAR & "PinCode", sprImmovableAsset_Sheet1.Cells(j, 8).Text)
                End If

                textWriter.WriteEndElement() 'AddressAL
                ' Amount is written as the cell's raw text, not through Val, so a blank cell
                ' produces an empty element.
                textWriter.WriteElementString(STRVAR & "Amount", sprImmovableAsset_Sheet1.Cells(j, 9).Text)
                textWriter.WriteEndElement() 'ImmovableDetails
            Next j
            ' The movable-asset values are read from fixed rows 1 to 3 and 5 to 9 of column 1, in
            ' a write order that differs from the row order. Row 4 is never read here, although it
            ' is included in the sum that decides whether ScheduleAL appears.
            textWriter.WriteStartElement(STRVAR & "MovableAsset")
            textWriter.WriteElementString(STRVAR & "DepositsInBank", Val(sprSchAL17_Sheet1.Cells(5, 1).Value))
            textWriter.WriteElementString(STRVAR & "SharesAndSecurities", Val(sprSchAL17_Sheet1.Cells(6, 1).Value))
            textWriter.WriteElementString(STRVAR & "InsurancePolicies", Val(sprSchAL17_Sheet1.Cells(7, 1).Value))
            textWriter.WriteElementString(STRVAR & "LoansAndAdvancesGiven", Val(sprSchAL17_Sheet1.Cells(8, 1).Value))
            textWriter.WriteElementString(STRVAR & "CashInHand", Val(sprSchAL17_Sheet1.Cells(9, 1).Value))
            textWriter.WriteElementString(STRVAR & "JewelleryBullionEtc", Val(sprSchAL17_Sheet1.Cells(1, 1).Value))
            textWriter.WriteElementString(STRVAR & "ArchCollDrawPaintSulpArt", Val(sprSchAL17_Sheet1.Cells(2, 1).Value))
            textWriter.WriteElementString(STRVAR & "VehiclYachtsBoatsAircrafts", Val(sprSchAL17_Sheet1.Cells(3, 1).Value))
            textWriter.WriteEndElement() ' MovableAsset
            ' The liability value comes from the text box, not from the column-1 sum computed
            ' above.
            textWriter.WriteElementString(STRVAR & "LiabilityInRelatAssets", Val(txtScheduleAL.Text))
            textWriter.WriteEndElement() 'ScheduleAL
        End If
    End Sub
End Class
