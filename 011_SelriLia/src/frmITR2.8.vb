' Turns the contents of several on-form grids and controls into XML elements on a caller-supplied
' XmlTextWriter. It writes one block for each of five schedules: country-wise foreign income, tax
' relief, foreign assets, spouse apportionment, and assets and liabilities. A single method writes
' the blocks in a fixed order and skips a block when its grid is empty or its controlling combo
' box or condition is not met. The foreign-income block groups grid rows by country, using column
' 9 of that grid as a temporary "already written" marker that the method clears again before
' moving on. Every start element is closed within its own block, so the writer ends at the nesting
' depth it had on entry.
Imports System.IO
Imports System.Xml
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Partial Public Class frmITR2
    Inherits Form

    ''' <summary>
    ''' Writes the schedules in the order FSI, TR, FA, 5A, AL as children of whatever element the
    ''' caller currently has open, and prepends STRVAR to every element name it emits. Numeric cells
    ''' go through Val, so blank or non-numeric text becomes 0. The Double results become strings
    ''' implicitly when passed to WriteElementString, so 1500.5 is written as "1500.5" and 0 as "0".
    ''' The writer is taken ByRef but never reassigned here; all output goes through the instance
    ''' the caller passed in.
    ''' </summary>
    Private Sub GenerateScheduleFSITRFA5AAL(ByRef textWriter As XmlTextWriter, ByVal STRVAR As String)
        Dim StrCon As String
        ' Per-country running totals across the four income heads. They are reset to zero for each
        ' new country group and written out under TotalCountryWise once all four heads are done.
        Dim Incom_C, TaxPaid_C, TaxPay_C, TaxRel_C As Double
        ' Holds the country name from column 0 of the group's first row, not the code in column 1.
        ' Other rows join the group only when their column 0 text matches this name exactly,
        ' including case and spacing.
        Dim Cntrycd As String
        ' Rec_Cnt walks the rows searched for each head. cntchk becomes 1 when that head was
        ' found, which suppresses the zero-filled fallback element for it.
        Dim Rec_Cnt, cntchk As Integer

        ' Column 9 marker of the current row. Non-empty means the row was already written as part
        ' of an earlier country group and must not open another.
        Dim STRTAXvar As String
        Dim ord, Nord As Short
        Nord = 0


        ' The whole FSI wrapper is omitted when the grid has no non-empty rows. The marker reset
        ' after this block still runs either way.
        If sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR & "ItrScheduleFsiAy2014")

            ' The outer loop visits every row, but only a row with a country name and no marker
            ' starts a new country group. Each country is therefore normally written once, at the
            ' position of its first row.
            For Nord = 0 To sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1
                ' Totals restart for every row visited. They only matter for rows that open a
                ' group, because nothing is added for skipped rows.
                Incom_C = 0
                TaxPaid_C = 0
                TaxPay_C = 0
                TaxRel_C = 0
                STRTAXvar = sprITR2SchdFSI_Sheet1.Cells(Nord, 9).Text
                ' Example: rows 0 (X, Salary), 1 (Y, Salary) and 2 (X, Capital Gain). Row 0 opens
                ' group X and marks rows 0 and 2, row 1 opens group Y, and row 2 is skipped
                ' because its marker is already set.
                If sprITR2SchdFSI_Sheet1.Cells(Nord, 0).Text <> "" And STRTAXvar = "" Then
                    ' Opens the per-country element. Name, code and tax id come from this first
                    ' row only, even if later rows of the same country hold different code or id
                    ' text.
                    textWriter.WriteStartElement(STRVAR & "ScheduleFsiAy2014")
                    textWriter.WriteElementString(STRVAR & "CountryName", sprITR2SchdFSI_Sheet1.Cells(Nord, 0).Text)
                    Cntrycd = sprITR2SchdFSI_Sheet1.Cells(Nord, 0).Text
                    textWriter.WriteElementString(STRVAR & "CountryCode", sprITR2SchdFSI_Sheet1.Cells(Nord, 1).Text)
                    textWriter.WriteElementString(STRVAR & "TaxIdentificationNo", sprITR2SchdFSI_Sheet1.Cells(Nord, 2).Text)
                    ' The opening row is marked even when its column 3 holds none of the four head
                    ' names. In that case it contributes to no head element and no total, but it
                    ' still opens the group.
                    sprITR2SchdFSI_Sheet1.Cells(Nord, 9).Text = "1"
                    'TRANSFER SALARY DETAILS
                    cntchk = 0
                    ' The search starts at the group's first row, so only that row and the rows
                    ' below it are considered. The first row is normally found by one of the four
                    ' searches, since it has the same country.
                    For Rec_Cnt = Nord To sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1
                        StrCon = sprITR2SchdFSI_Sheet1.Cells(Rec_Cnt, 0).Text
                        ' A match needs both the exact country name and the exact head text
                        ' "Salary". Exit For means only the first matching row is written. A
                        ' second Salary row for the same country stays unmarked and later opens a
                        ' separate group for that country.
                        If Cntrycd = StrCon And sprITR2SchdFSI_Sheet1.Cells(Rec_Cnt, 3).Text = "Salary" Then
                            cntchk = 1
                            ' Marking the matched row is what stops the outer loop from turning it
                            ' into its own country group later.
                            sprITR2SchdFSI_Sheet1.Cells(Rec_Cnt, 9).Text = "1"
                            textWriter.WriteStartElement(STRVAR & "IncFromSal")
                            ' Each amount is written and added to the country total from the same
                            ' Val of the cell. The TotalCountryWise figures therefore equal the
                            ' sum of the head elements written in this group.
                            textWriter.WriteElementString(STRVAR & "IncFrmOutsideInd", Val(sprITR2SchdFSI_Sheet1.Cells(Rec_Cnt, 4).Value))
                            Incom_C += Val(sprITR2SchdFSI_Sheet1.Cells(Rec_Cnt, 4).Value)

                            textWriter.WriteElementString(STRVAR & "TaxPaidOutsideInd", Val(sprITR2SchdFSI_Sheet1.Cells(Rec_Cnt, 5).Value))
                            TaxPaid_C += Val(sprITR2SchdFSI_Sheet1.Cells(Rec_Cnt, 5).Value)

                            textWriter.WriteElementString(STRVAR & "TaxPayableinInd", Val(sprITR2SchdFSI_Sheet1.Cells(Rec_Cnt, 6).Value))
                            TaxPay_C += Val(sprITR2SchdFSI_Sheet1.Cells(Rec_Cnt, 6).Value)

                            textWriter.WriteElementString(STRVAR & "TaxReliefinInd", Val(sprITR2SchdFSI_Sheet1.Cells(Rec_Cnt, 7).Value))
                            TaxRel_C += Val(sprITR2SchdFSI_Sheet1.Cells(Rec_Cnt, 7).Value)

                            ' The relief cell is copied as typed, without Val or trimming, while
                            ' the four amounts above are numeric.
                            textWriter.WriteElementString(STRVAR & "DTAAReliefUs90or90A", sprITR2SchdFSI_Sheet1.Cells(Rec_Cnt, 8).Text)
                            textWriter.WriteEndElement()
                            Exit For
                        End If
                    Next
                    ' When this country has no Salary row, an IncFromSal element is still written
                    ' with all amounts 0 and relief "0". Every country group thus carries all four
                    ' head elements, and the totals are unchanged.
                    If cntchk = 0 Then
                        textWriter.WriteStartElement(STRVAR & "IncFromSal")
                        textWriter.WriteElementString(STRVAR & "IncFrmOutsideInd", 0)
                        textWriter.WriteElementString(STRVAR & "TaxPaidOutsideInd", 0)
                        textWriter.WriteElementString(STRVAR & "TaxPayableinInd", 0)
                        textWriter.WriteElementString(STRVAR & "TaxReliefinInd", 0)
                        textWriter.WriteElementString(STRVAR & "DTAAReliefUs90or90A", "0")

                        textWriter.WriteEndElement()
                    End If
                    'TRANSFER HOUSE PROPERTY DETAILS
                    cntchk = 0
                    ' Same search as for salary, keyed on the exact head text "House Property".
                    ' Its amounts add to the same running totals.
                    For Rec_Cnt = Nord To sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1
                        StrCon = sprITR2SchdFSI_Sheet1.Cells(Rec_Cnt, 0).Text
                        If Cntrycd = StrCon And sprITR2SchdFSI_Sheet1.Cells(Rec_Cnt, 3).Text = "House Property" Then
                            cntchk = 1
                            sprITR2SchdFSI_Sheet1.Cells(Rec_Cnt, 9).Text = "1"
                            textWriter.WriteStartElement(STRVAR & "IncFromHP")
                            textWriter.WriteElementString(STRVAR & "IncFrmOutsideInd", Val(sprITR2SchdFSI_Sheet1.Cells(Rec_Cnt, 4).Value))
                            Incom_C += Val(sprITR2SchdFSI_Sheet1.Cells(Rec_Cnt, 4).Value)

                            textWriter.WriteElementString(STRVAR & "TaxPaidOutsideInd", Val(sprITR2SchdFSI_Sheet1.Cells(Rec_Cnt, 5).Value))
                            TaxPaid_C += Val(sprITR2SchdFSI_Sheet1.Cells(Rec_Cnt, 5).Value)

                            textWriter.WriteElementString(STRVAR & "TaxPayableinInd", Val(sprITR2SchdFSI_Sheet1.Cells(Rec_Cnt, 6).Value))
                            TaxPay_C += Val(sprITR2SchdFSI_Sheet1.Cells(Rec_Cnt, 6).Value)

                            textWriter.WriteElementString(STRVAR & "TaxReliefinInd", Val(sprITR2SchdFSI_Sheet1.Cells(Rec_Cnt, 7).Value))
                            TaxRel_C += Val(sprITR2SchdFSI_Sheet1.Cells(Rec_Cnt, 7).Value)

                            textWriter.WriteElementString(STRVAR & "DTAAReliefUs90or90A", sprITR2SchdFSI_Sheet1.Cells(Rec_Cnt, 8).Text)
                            textWriter.WriteEndElement()
                            Exit For
                        End If
                    Next
                    ' Zero-filled house-property element when no row matched, written in the same
                    ' shape as a real one.
                    If cntchk = 0 Then
                        textWriter.WriteStartElement(STRVAR & "IncFromHP")
                        textWriter.WriteElementString(STRVAR & "IncFrmOutsideInd", 0)
                        textWriter.WriteElementString(STRVAR & "TaxPaidOutsideInd", 0)
                        textWriter.WriteElementString(STRVAR & "TaxPayableinInd", 0)
                        textWriter.WriteElementString(STRVAR & "TaxReliefinInd", 0)
                        textWriter.WriteElementString(STRVAR & "DTAAReliefUs90or90A", "0")

                        textWriter.WriteEndElement()
                    End If
                    'TRANSFER Capital Gain DETAILS
                    cntchk = 0
                    ' Same search keyed on "Capital Gain". The element order is fixed: salary,
                    ' house property, capital gain, other sources, then totals.
                    For Rec_Cnt = Nord To sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1
                        StrCon = sprITR2SchdFSI_Sheet1.Cells(Rec_Cnt, 0).Text
                        If Cntrycd = StrCon And sprITR2SchdFSI_Sheet1.Cells(Rec_Cnt, 3).Text = "Capital Gain" Then
                            cntchk = 1
                            sprITR2SchdFSI_Sheet1.Cells(Rec_Cnt, 9).Text = "1"
                            textWriter.WriteStartElement(STRVAR & "IncCapGain")
                            textWriter.WriteElementString(STRVAR & "IncFrmOutsideInd", Val(sprITR2SchdFSI_Sheet1.Cells(Rec_Cnt, 4).Value))
                            Incom_C += Val(sprITR2SchdFSI_Sheet1.Cells(Rec_Cnt, 4).Value)

                            textWriter.WriteElementString(STRVAR & "TaxPaidOutsideInd", Val(sprITR2SchdFSI_Sheet1.Cells(Rec_Cnt, 5).Value))
                            TaxPaid_C += Val(sprITR2SchdFSI_Sheet1.Cells(Rec_Cnt, 5).Value)

                            textWriter.WriteElementString(STRVAR & "TaxPayableinInd", Val(sprITR2SchdFSI_Sheet1.Cells(Rec_Cnt, 6).Value))
                            TaxPay_C += Val(sprITR2SchdFSI_Sheet1.Cells(Rec_Cnt, 6).Value)

                            textWriter.WriteElementString(STRVAR & "TaxReliefinInd", Val(sprITR2SchdFSI_Sheet1.Cells(Rec_Cnt, 7).Value))
                            TaxRel_C += Val(sprITR2SchdFSI_Sheet1.Cells(Rec_Cnt, 7).Value)

                            textWriter.WriteElementString(STRVAR & "DTAAReliefUs90or90A", sprITR2SchdFSI_Sheet1.Cells(Rec_Cnt, 8).Text)
                            textWriter.WriteEndElement()
                            Exit For
                        End If
                    Next
                    If cntchk = 0 Then
                        textWriter.WriteStartElement(STRVAR & "IncCapGain")
                        textWriter.WriteElementString(STRVAR & "IncFrmOutsideInd", 0)
                        textWriter.WriteElementString(STRVAR & "TaxPaidOutsideInd", 0)
                        textWriter.WriteElementString(STRVAR & "TaxPayableinInd", 0)
                        textWriter.WriteElementString(STRVAR & "TaxReliefinInd", 0)
                        textWriter.WriteElementString(STRVAR & "DTAAReliefUs90or90A", "0")

                        textWriter.WriteEndElement()
                    End If
                    'TRANSFER Other Sources DETAILS
                    cntchk = 0
                    ' Same search keyed on "Other Sources". This is the last head before the
                    ' country totals are written.
                    For Rec_Cnt = Nord To sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1
                        StrCon = sprITR2SchdFSI_Sheet1.Cells(Rec_Cnt, 0).Text
                        If Cntrycd = StrCon And sprITR2SchdFSI_Sheet1.Cells(Rec_Cnt, 3).Text = "Other Sources" Then
                            cntchk = 1
                            sprITR2SchdFSI_Sheet1.Cells(Rec_Cnt, 9).Text = "1"
                            textWriter.WriteStartElement(STRVAR & "IncOthSrc")
                            textWriter.WriteElementString(STRVAR & "IncFrmOutsideInd", Val(sprITR2SchdFSI_Sheet1.Cells(Rec_Cnt, 4).Value))
                            Incom_C += Val(sprITR2SchdFSI_Sheet1.Cells(Rec_Cnt, 4).Value)

                            textWriter.WriteElementString(STRVAR & "TaxPaidOutsideInd", Val(sprITR2SchdFSI_Sheet1.Cells(Rec_Cnt, 5).Value))
                            TaxPaid_C += Val(sprITR2SchdFSI_Sheet1.Cells(Rec_Cnt, 5).Value)

                            textWriter.WriteElementString(STRVAR & "TaxPayableinInd", Val(sprITR2SchdFSI_Sheet1.Cells(Rec_Cnt, 6).Value))
                            TaxPay_C += Val(sprITR2SchdFSI_Sheet1.Cells(Rec_Cnt, 6).Value)

                            textWriter.WriteElementString(STRVAR & "TaxReliefinInd", Val(sprITR2SchdFSI_Sheet1.Cells(Rec_Cnt, 7).Value))
                            TaxRel_C += Val(sprITR2SchdFSI_Sheet1.Cells(Rec_Cnt, 7).Value)

                            textWriter.WriteElementString(STRVAR & "DTAAReliefUs90or90A", sprITR2SchdFSI_Sheet1.Cells(Rec_Cnt, 8).Text)
                            textWriter.WriteEndElement()
                            Exit For
                        End If
                    Next
                    If cntchk = 0 Then
                        textWriter.WriteStartElement(STRVAR & "IncOthSrc")
                        textWriter.WriteElementString(STRVAR & "IncFrmOutsideInd", 0)
                        textWriter.WriteElementString(STRVAR & "TaxPaidOutsideInd", 0)
                        textWriter.WriteElementString(STRVAR & "TaxPayableinInd", 0)
                        textWriter.WriteElementString(STRVAR & "TaxReliefinInd", 0)
                        textWriter.WriteElementString(STRVAR & "DTAAReliefUs90or90A", "0")

                        textWriter.WriteEndElement()
                    End If
                    ' Example: a Salary row with income 100 and tax paid 10, a House Property row
                    ' with 50 and 5, and no other heads gives IncFrmOutsideInd 150 and
                    ' TaxPaidOutsideInd 15. The two missing heads contribute 0. Unlike the head
                    ' elements, the totals element has no DTAA relief field.
                    textWriter.WriteStartElement(STRVAR & "TotalCountryWise")
                    textWriter.WriteElementString(STRVAR & "IncFrmOutsideInd", Incom_C)
                    textWriter.WriteElementString(STRVAR & "TaxPaidOutsideInd", TaxPaid_C)
                    textWriter.WriteElementString(STRVAR & "TaxPayableinInd", TaxPay_C)
                    textWriter.WriteElementString(STRVAR & "TaxReliefinInd", TaxRel_C)

                    textWriter.WriteEndElement()

                    ' Closes the per-country element opened for this group, balancing the start
                    ' written when the group began.
                    textWriter.WriteEndElement()
                End If
            Next Nord
            ' Closes the FSI wrapper after all country groups are written.
            textWriter.WriteEndElement()
        End If
        ' Clears the column 9 markers on every row so the next generation starts with all rows
        ' unwritten. This runs even when the FSI block was skipped.
        For Nord = 0 To sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1
            sprITR2SchdFSI_Sheet1.Cells(Nord, 9).Text = ""
        Next Nord
        ' Writes one ScheduleTR per non-empty row, then form-level totals from text boxes and an
        ' optional flag group, all inside ScheduleTR1. Nothing is written when the grid is empty,
        ' including the text-box totals.
        If sprITR2SchdTR_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR & "ScheduleTR1")
            For Nord = 0 To sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "ScheduleTR")
                textWriter.WriteElementString(STRVAR & "CountryName", sprITR2SchdTR_Sheet1.Cells(Nord, 0).Text)
                textWriter.WriteElementString(STRVAR & "CountryCode", sprITR2SchdTR_Sheet1.Cells(Nord, 1).Text)
                textWriter.WriteElementString(STRVAR & "TaxIdentificationNo", sprITR2SchdTR_Sheet1.Cells(Nord, 2).Text)
                ' Tax paid and relief columns go through Val, while name, code and tax id are
                ' copied as cell text.
                textWriter.WriteElementString(STRVAR & "TaxPaidOutsideIndia", Val(sprITR2SchdTR_Sheet1.Cells(Nord, 3).Value))
                textWriter.WriteElementString(STRVAR & "TaxReliefOutsideIndia", Val(sprITR2SchdTR_Sheet1.Cells(Nord, 4).Value))
                ' The relief-section element is written only when the cell has text, so for a
                ' blank cell it is absent rather than empty.
                If sprITR2SchdTR_Sheet1.Cells(Nord, 5).Text <> "" Then
                    textWriter.WriteElementString(STRVAR & "ReliefClaimedUsSection", sprITR2SchdTR_Sheet1.Cells(Nord, 5).Text)


                End If
                textWriter.WriteEndElement()
            Next Nord
            ' These totals come from text boxes, not from summing the grid rows written above. Val
            ' turns blank or non-numeric box text into 0.
            textWriter.WriteElementString(STRVAR & "TotalTaxPaidOutsideIndia", Val(txtTotTaxOnFSI.Text))
            textWriter.WriteElementString(STRVAR & "TaxReliefOutsideIndiaDTAA", Val(txtTotIncDTAAppl.Text))
            textWriter.WriteElementString(STRVAR & "TaxReliefOutsideIndiaNotDTAA", Val(txtTotIncDTANotAppl.Text))
            ' "Yes" writes the flag plus the refunded amount and relief year as raw box text. "No"
            ' writes only the flag. Any other combo text writes none of the three elements.
            If cboTR.Text = "Yes" Then
                textWriter.WriteElementString(STRVAR & "TaxPaidOutsideIndFlg", "YES")
                textWriter.WriteElementString(STRVAR & "AmtTaxRefunded", txtTotalTaxRefund.Text)
                textWriter.WriteElementString(STRVAR & "AssmtYrTaxRelief", txtTaxReliefAY.Text)
            ElseIf cboTR.Text = "No" Then
                textWriter.WriteElementString(STRVAR & "TaxPaidOutsideIndFlg", "NO")
            End If
            ' Closes ScheduleTR1 after the totals and the optional flag group.
            textWriter.WriteEndElement()
        End If
        ' The ScheduleFA wrapper is written when at least one of the seven asset grids has rows.
        ' Each grid below then adds its own elements only when it is non-empty, so an empty grid
        ' simply contributes nothing inside the wrapper.
        If sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0 Or sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0 Or sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0 Or sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0 Or sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0 Or sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0 Or sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR & "ScheduleFA")
            ' The row count is used directly as the condition, and any nonzero count converts to
            ' True.
            If sprSchITR2FAA_Sheet1.NonEmptyRowCount Then
                For Nord = 0 To sprSchITR2FAA_Sheet1.NonEmptyRowCount - 1
                    textWriter.WriteStartElement(STRVAR & "DetailsForiegnBank")
                    textWriter.WriteElementString(STRVAR & "CountryName", sprSchITR2FAA_Sheet1.Cells(Nord, 0).Text)
                    textWriter.WriteElementString(STRVAR & "CountryCode", sprSchITR2FAA_Sheet1.Cells(Nord, 1).Text)
                    textWriter.WriteElementString(STRVAR & "Bankname", sprSchITR2FAA_Sheet1.Cells(Nord, 2).Text)
                    textWriter.WriteElementString(STRVAR & "AddressOfBank", sprSchITR2FAA_Sheet1.Cells(Nord, 3).Text)
                    textWriter.WriteElementString(STRVAR & "NameAsInAccount", sprSchITR2FAA_Sheet1.Cells(Nord, 4).Text)
                    ' Maps the displayed ownership choice to the output code. An unrecognised or
                    ' blank choice still writes the element, with empty text.
                    Select Case sprSchITR2FAA_Sheet1.Cells(Nord, 5).Text
                        Case "Owner"
                            textWriter.WriteElementString(STRVAR & "OwnerStatus", "OWNER")
                        Case "Beneficial owner"
                            textWriter.WriteElementString(STRVAR & "OwnerStatus", "BENEFICIAL_OWNER")
                        Case "Beneficiary"
                            textWriter.WriteElementString(STRVAR & "OwnerStatus", "BENIFICIARY")
                        Case Else
                            textWriter.WriteElementString(STRVAR & "OwnerStatus", "")
                    End Select
                    textWriter.WriteElementString(STRVAR & "ForeignAccountNumber", sprSchITR2FAA_Sheet1.Cells(Nord, 6).Text)
                    ' Any text IsDate accepts under the current culture is rewritten as
                    ' yyyy-MM-dd; for example a cell that parses as 5 April 2013 becomes
                    ' 2013-04-05. Text that is not a date writes an empty element instead of
                    ' raising an error.
                    If IsDate(sprSchITR2FAA_Sheet1.Cells(Nord, 7).Text) Then
                        textWriter.WriteElementString(STRVAR & "AccOpenDate", CDate(sprSchITR2FAA_Sheet1.Cells(Nord, 7).Text).ToString("yyyy-MM-dd"))
                    Else
                        textWriter.WriteElementString(STRVAR & "AccOpenDate", "")
                    End If
                    ' Peak balance, interest and taxable amounts are numeric via Val, so a blank
                    ' cell writes 0.
                    textWriter.WriteElementString(STRVAR & "PeakBalanceDuringYear", Val(sprSchITR2FAA_Sheet1.Cells(Nord, 8).Value))
                    textWriter.WriteElementString(STRVAR & "IntrstAccured", Val(sprSchITR2FAA_Sheet1.Cells(Nord, 9).Value))
                    textWriter.WriteElementString(STRVAR & "IntrstTaxAmt", Val(sprSchITR2FAA_Sheet1.Cells(Nord, 10).Value))
                    ' The schedule name and number cells are trimmed before writing, while the
                    ' name, bank and address cells above are written untrimmed.
                    textWriter.WriteElementString(STRVAR & "IntrstTaxSch", Trim(sprSchITR2FAA_Sheet1.Cells(Nord, 11).Text))
                    textWriter.WriteElementString(STRVAR & "IntrstTaxSchNo", Trim(sprSchITR2FAA_Sheet1.Cells(Nord, 12).Text))
                    textWriter.WriteEndElement()
                Next Nord
            End If
            If sprITR2SchFAB_Sheet1.NonEmptyRowCount Then
                For Nord = 0 To sprITR2SchFAB_Sheet1.NonEmptyRowCount - 1
                    textWriter.WriteStartElement(STRVAR & "DetailsFinancialInterest")
                    textWriter.WriteElementString(STRVAR & "CountryName", sprITR2SchFAB_Sheet1.Cells(Nord, 0).Text)
                    textWriter.WriteElementString(STRVAR & "CountryCode", sprITR2SchFAB_Sheet1.Cells(Nord, 1).Text)
                    ' NatureOfEntity is left out entirely when blank. The other text fields in
                    ' this row write empty elements instead.
                    If sprITR2SchFAB_Sheet1.Cells(Nord, 2).Text <> "" Then
                        textWriter.WriteElementString(STRVAR & "NatureOfEntity", sprITR2SchFAB_Sheet1.Cells(Nord, 2).Text)
                    End If

                    textWriter.WriteElementString(STRVAR & "NameOfEntity", sprITR2SchFAB_Sheet1.Cells(Nord, 3).Text)
                    textWriter.WriteElementString(STRVAR & "AddressOfEntity", sprITR2SchFAB_Sheet1.Cells(Nord, 4).Text)
                    ' Same mapping as for bank accounts, except that the first choice is "Direct"
                    ' rather than "Owner".
                    Select Case sprITR2SchFAB_Sheet1.Cells(Nord, 5).Text
                        Case "Direct"
                            textWriter.WriteElementString(STRVAR & "NatureOfInt", "DIRECT")
                        Case "Beneficial owner"
                            textWriter.WriteElementString(STRVAR & "NatureOfInt", "BENEFICIAL_OWNER")
                        Case "Beneficiary"
                            textWriter.WriteElementString(STRVAR & "NatureOfInt", "BENIFICIARY")
                        Case Else
                            textWriter.WriteElementString(STRVAR & "NatureOfInt", "")
                    End Select
                    ' Same date handling as the account-opening date: parse under the current
                    ' culture, emit yyyy-MM-dd, or write an empty element.
                    If IsDate(sprITR2SchFAB_Sheet1.Cells(Nord, 6).Text) Then
                        textWriter.WriteElementString(STRVAR & "DateHeld", CDate(sprITR2SchFAB_Sheet1.Cells(Nord, 6).Text).ToString("yyyy-MM-dd"))
                    Else
                        textWriter.WriteElementString(STRVAR & "DateHeld", "")
                    End If
                    textWriter.WriteElementString(STRVAR & "TotalInvestment", Val(sprITR2SchFAB_Sheet1.Cells(Nord, 7).Value))
                    textWriter.WriteElementString(STRVAR & "IncFromInt", Val(sprITR2SchFAB_Sheet1.Cells(Nord, 8).Value))
                    textWriter.WriteElementString(STRVAR & "NatureOfInc", Trim(sprITR2SchFAB_Sheet1.Cells(Nord, 9).Text))
                    textWriter.WriteElementString(STRVAR & "IncTaxAmt", Val(sprITR2SchFAB_Sheet1.Cells(Nord, 10).Value))
                    textWriter.WriteElementString(STRVAR & "IncTaxSch", Trim(sprITR2SchFAB_Sheet1.Cells(Nord, 11).Text))
                    textWriter.WriteElementString(STRVAR & "IncTaxSchNo", Trim(sprITR2SchFAB_Sheet1.Cells(Nord, 12).Text))
                    textWriter.WriteEndElement()
                Next Nord
            End If
            If sprITR2SchFAC_Sheet1.NonEmptyRowCount Then
                For Nord = 0 To sprITR2SchFAC_Sheet1.NonEmptyRowCount - 1
                    textWriter.WriteStartElement(STRVAR & "DetailsImmovableProperty")
                    textWriter.WriteElementString(STRVAR & "CountryName", sprITR2SchFAC_Sheet1.Cells(Nord, 0).Text)
                    textWriter.WriteElementString(STRVAR & "CountryCode", sprITR2SchFAC_Sheet1.Cells(Nord, 1).Text)
                    ' The property address is left out when blank, while the ownership and date
                    ' elements are always written.
                    If sprITR2SchFAC_Sheet1.Cells(Nord, 2).Text <> "" Then
                        textWriter.WriteElementString(STRVAR & "AddressOfProperty", sprITR2SchFAC_Sheet1.Cells(Nord, 2).Text)
                    End If

                    ' Ownership uses the same three choices as the financial-interest rows, with
                    ' an empty element for anything else.
                    Select Case sprITR2SchFAC_Sheet1.Cells(Nord, 3).Text
                        Case "Direct"
                            textWriter.WriteElementString(STRVAR & "Ownership", "DIRECT")
                        Case "Beneficial owner"
                            textWriter.WriteElementString(STRVAR & "Ownership", "BENEFICIAL_OWNER")
                        Case "Beneficiary"
                            textWriter.WriteElementString(STRVAR & "Ownership", "BENIFICIARY")
                        Case Else
                            textWriter.WriteElementString(STRVAR & "Ownership", "")
                    End Select
                    If IsDate(sprITR2SchFAC_Sheet1.Cells(Nord, 4).Text) Then
                        textWriter.WriteElementString(STRVAR & "DateOfAcq", CDate(sprITR2SchFAC_Sheet1.Cells(Nord, 4).Text).ToString("yyyy-MM-dd"))
                    Else
                        textWriter.WriteElementString(STRVAR & "DateOfAcq", "")
                    End If
                    ' Investment, derived income and taxable amount are numeric. The
                    ' nature-of-income and schedule cells are trimmed text.
                    textWriter.WriteElementString(STRVAR & "TotalInvestment", Val(sprITR2SchFAC_Sheet1.Cells(Nord, 5).Value))
                    textWriter.WriteElementString(STRVAR & "IncDrvProperty", Val(sprITR2SchFAC_Sheet1.Cells(Nord, 6).Value))
                    textWriter.WriteElementString(STRVAR & "NatureOfInc", Trim(sprITR2SchFAC_Sheet1.Cells(Nord, 7).Text))
                    textWriter.WriteElementString(STRVAR & "IncTaxAmt", Val(sprITR2SchFAC_Sheet1.Cells(Nord, 8).Value))
                    textWriter.WriteElementString(STRVAR & "IncTaxSch", Trim(sprITR2SchFAC_Sheet1.Cells(Nord, 9).Text))
                    textWriter.WriteElementString(STRVAR & "IncTaxSchNo", Trim(sprITR2SchFAC_Sheet1.Cells(Nord, 10).Text))
                    textWriter.WriteEndElement()
                Next Nord
            End If
            If sprITR2SchFAD_Sheet1.NonEmptyRowCount Then
                For Nord = 0 To sprITR2SchFAD_Sheet1.NonEmptyRowCount - 1
                    textWriter.WriteStartElement(STRVAR & "DetailsOthAssets")
                    textWriter.WriteElementString(STRVAR & "CountryName", sprITR2SchFAD_Sheet1.Cells(Nord, 0).Text)
                    textWriter.WriteElementString(STRVAR & "CountryCode", sprITR2SchFAD_Sheet1.Cells(Nord, 1).Text)
                    textWriter.WriteElementString(STRVAR & "NatureOfAsset", sprITR2SchFAD_Sheet1.Cells(Nord, 2).Text)
                    ' Same ownership mapping as for immovable property. The asset-nature cell is
                    ' written as typed.
                    Select Case sprITR2SchFAD_Sheet1.Cells(Nord, 3).Text
                        Case "Direct"
                            textWriter.WriteElementString(STRVAR & "Ownership", "DIRECT")
                        Case "Beneficial owner"
                            textWriter.WriteElementString(STRVAR & "Ownership", "BENEFICIAL_OWNER")
                        Case "Beneficiary"
                            textWriter.WriteElementString(STRVAR & "Ownership", "BENIFICIARY")
                        Case Else
                            textWriter.WriteElementString(STRVAR & "Ownership", "")
                    End Select
                    If IsDate(sprITR2SchFAD_Sheet1.Cells(Nord, 4).Text) Then
                        textWriter.WriteElementString(STRVAR & "DateOfAcq", CDate(sprITR2SchFAD_Sheet1.Cells(Nord, 4).Text).ToString("yyyy-MM-dd"))
                    Else
                        textWriter.WriteElementString(STRVAR & "DateOfAcq", "")
                    End If
                    textWriter.WriteElementString(STRVAR & "TotalInvestment", Val(sprITR2SchFAD_Sheet1.Cells(Nord, 5).Value))
                    textWriter.WriteElementString(STRVAR & "IncDrvAsset", Val(sprITR2SchFAD_Sheet1.Cells(Nord, 6).Value))
                    textWriter.WriteElementString(STRVAR & "NatureOfInc", Trim(sprITR2SchFAD_Sheet1.Cells(Nord, 7).Text))
                    textWriter.WriteElementString(STRVAR & "IncTaxAmt", Val(sprITR2SchFAD_Sheet1.Cells(Nord, 8).Value))
                    textWriter.WriteElementString(STRVAR & "IncTaxSch", Trim(sprITR2SchFAD_Sheet1.Cells(Nord, 9).Text))
                    textWriter.WriteElementString(STRVAR & "IncTaxSchNo", Trim(sprITR2SchFAD_Sheet1.Cells(Nord, 10).Text))
                    textWriter.WriteEndElement()
                Next Nord
            End If
            If sprITR2SchFAE_Sheet1.NonEmptyRowCount Then
                For Nord = 0 To sprITR2SchFAE_Sheet1.NonEmptyRowCount - 1
                    ' Signing-authority rows carry no country fields, and every text cell in them
                    ' is trimmed.
                    textWriter.WriteStartElement(STRVAR & "DetailsOfAccntsHvngSigningAuth")
                    textWriter.WriteElementString(STRVAR & "NameOfInstitution", Trim(sprITR2SchFAE_Sheet1.Cells(Nord, 0).Text))
                    textWriter.WriteElementString(STRVAR & "AddressOfInstitution", Trim(sprITR2SchFAE_Sheet1.Cells(Nord, 1).Text))
                    textWriter.WriteElementString(STRVAR & "NameMentionedInAccnt", Trim(sprITR2SchFAE_Sheet1.Cells(Nord, 2).Text))
                    textWriter.WriteElementString(STRVAR & "InstitutionAccountNumber", Trim(sprITR2SchFAE_Sheet1.Cells(Nord, 3).Text))
                    textWriter.WriteElementString(STRVAR & "PeakBalanceOrInvestment", Val(sprITR2SchFAE_Sheet1.Cells(Nord, 4).Value))
                    ' The flag is compared case-sensitively against "Yes". Any other text,
                    ' including "yes" or a blank cell, writes N.
                    If sprITR2SchFAE_Sheet1.Cells(Nord, 5).Text = "Yes" Then
                        textWriter.WriteElementString(STRVAR & "IncAccuredTaxFlag", "Y")
                    Else
                        textWriter.WriteElementString(STRVAR & "IncAccuredTaxFlag", "N")
                    End If
                    textWriter.WriteElementString(STRVAR & "IncAccuredInAcc", Val(sprITR2SchFAE_Sheet1.Cells(Nord, 6).Value))
                    textWriter.WriteElementString(STRVAR & "IncOfferedAmt", Val(sprITR2SchFAE_Sheet1.Cells(Nord, 7).Value))
                    textWriter.WriteElementString(STRVAR & "IncOfferedSch", Trim(sprITR2SchFAE_Sheet1.Cells(Nord, 8).Text))
                    textWriter.WriteElementString(STRVAR & "IncOfferedSchNo", Trim(sprITR2SchFAE_Sheet1.Cells(Nord, 9).Text))

                    textWriter.WriteEndElement()
                Next Nord
            End If
            If sprITR2SchFAF_Sheet1.NonEmptyRowCount Then
                For Nord = 0 To sprITR2SchFAF_Sheet1.NonEmptyRowCount - 1
                    textWriter.WriteStartElement(STRVAR & "DetailsOfTrustOutIndiaTrustee")
                    ' Every text field of a trust row is trimmed, and the column layout runs from
                    ' country name in column 0 to schedule number in column 15.
                    textWriter.WriteElementString(STRVAR & "CountryName", Trim(sprITR2SchFAF_Sheet1.Cells(Nord, 0).Text))
                    textWriter.WriteElementString(STRVAR & "CountryCode", Trim(sprITR2SchFAF_Sheet1.Cells(Nord, 1).Text))
                    textWriter.WriteElementString(STRVAR & "NameOfTrust", Trim(sprITR2SchFAF_Sheet1.Cells(Nord, 2).Text))
                    textWriter.WriteElementString(STRVAR & "AddressOfTrust", Trim(sprITR2SchFAF_Sheet1.Cells(Nord, 3).Text))
                    textWriter.WriteElementString(STRVAR & "NameOfOtherTrustees", Trim(sprITR2SchFAF_Sheet1.Cells(Nord, 4).Text))
                    textWriter.WriteElementString(STRVAR & "AddressOfOtherTrustees", Trim(sprITR2SchFAF_Sheet1.Cells(Nord, 5).Text))
                    textWriter.WriteElementString(STRVAR & "NameOfSettlor", Trim(sprITR2SchFAF_Sheet1.Cells(Nord, 6).Text))
                    textWriter.WriteElementString(STRVAR & "AddressOfSettlor", Trim(sprITR2SchFAF_Sheet1.Cells(Nord, 7).Text))
                    textWriter.WriteElementString(STRVAR & "NameOfBeneficiaries", Trim(sprITR2SchFAF_Sheet1.Cells(Nord, 8).Text))
                    textWriter.WriteElementString(STRVAR & "AddressOfBeneficiaries", Trim(sprITR2SchFAF_Sheet1.Cells(Nord, 9).Text))
                    ' The date follows the same rule as the other asset dates: a valid date
                    ' becomes yyyy-MM-dd, anything else becomes an empty element.
                    If IsDate(sprITR2SchFAF_Sheet1.Cells(Nord, 10).Text) Then
                        textWriter.WriteElementString(STRVAR & "DateHeld", CDate(sprITR2SchFAF_Sheet1.Cells(Nord, 10).Text).ToString("yyyy-MM-dd"))
                    Else
                        textWriter.WriteElementString(STRVAR & "DateHeld", "")
                    End If

                    ' UCase makes this check case-insensitive, so "yes", "Yes" and "YES" all give
                    ' Y. Any other value gives N.
                    If UCase(sprITR2SchFAF_Sheet1.Cells(Nord, 11).Text) = "YES" Then
                        textWriter.WriteElementString(STRVAR & "IncDrvTaxFlag", "Y")
                    Else
                        textWriter.WriteElementString(STRVAR & "IncDrvTaxFlag", "N")
                    End If
                    textWriter.WriteElementString(STRVAR & "IncDrvFromTrust", Val(sprITR2SchFAF_Sheet1.Cells(Nord, 12).Value))
                    textWriter.WriteElementString(STRVAR & "IncOfferedAmt", Val(sprITR2SchFAF_Sheet1.Cells(Nord, 13).Value))
                    textWriter.WriteElementString(STRVAR & "IncOfferedSch", Trim(sprITR2SchFAF_Sheet1.Cells(Nord, 14).Text))
                    textWriter.WriteElementString(STRVAR & "IncOfferedSchNo", Trim(sprITR2SchFAF_Sheet1.Cells(Nord, 15).Text))

                    textWriter.WriteEndElement()
                Next Nord
            End If
            If sprITR2SchFAG_Sheet1.NonEmptyRowCount Then
                For Nord = 0 To sprITR2SchFAG_Sheet1.NonEmptyRowCount - 1
                    ' Each row describes income from a person outside the country grid's scope and
                    ' is written with its country, person and income fields.
                    textWriter.WriteStartElement(STRVAR & "DetailsOfOthSourcesIncOutsideIndia")
                    textWriter.WriteElementString(STRVAR & "CountryName", Trim(sprITR2SchFAG_Sheet1.Cells(Nord, 0).Text))
                    textWriter.WriteElementString(STRVAR & "CountryCode", Trim(sprITR2SchFAG_Sheet1.Cells(Nord, 1).Text))
                    textWriter.WriteElementString(STRVAR & "NameOfPerson", Trim(sprITR2SchFAG_Sheet1.Cells(Nord, 2).Text))
                    textWriter.WriteElementString(STRVAR & "AddressOfPerson", Trim(sprITR2SchFAG_Sheet1.Cells(Nord, 3).Text))
                    textWriter.WriteElementString(STRVAR & "IncDerived", Val(sprITR2SchFAG_Sheet1.Cells(Nord, 4).Value))
                    textWriter.WriteElementString(STRVAR & "NatureOfInc", Trim(sprITR2SchFAG_Sheet1.Cells(Nord, 5).Text))
                    ' Case-insensitive like the trust flag, and unlike the signing-authority flag.
                    If UCase(sprITR2SchFAG_Sheet1.Cells(Nord, 6).Text) = "YES" Then
                        textWriter.WriteElementString(STRVAR & "IncDrvTaxFlag", "Y")
                    Else
                        textWriter.WriteElementString(STRVAR & "IncDrvTaxFlag", "N")
                    End If
                    ' IncOfferedAmt here is the trimmed cell text rather than a Val result. A
                    ' blank cell therefore writes an empty element, and non-numeric text passes
                    ' through unchanged.
                    textWriter.WriteElementString(STRVAR & "IncOfferedAmt", Trim(sprITR2SchFAG_Sheet1.Cells(Nord, 7).Text))
                    textWriter.WriteElementString(STRVAR & "IncOfferedSch", Trim(sprITR2SchFAG_Sheet1.Cells(Nord, 8).Text))
                    textWriter.WriteElementString(STRVAR & "IncOfferedSchNo", Trim(sprITR2SchFAG_Sheet1.Cells(Nord, 9).Text))

                    textWriter.WriteEndElement()
                Next Nord
            End If


            ' Closes ScheduleFA, which was opened only when one of the seven grids had rows.
            textWriter.WriteEndElement()

        End If
        ' The spouse schedule is written only when the combo reads exactly "Yes". Every value
        ' comes from a fixed cell position rather than from iterating rows.
        If cboSch5A.Text = "Yes" Then
            textWriter.WriteStartElement(STRVAR & "Schedule5A2014")
            ' Spouse name and PAN are read from column 2 of rows 0 and 1, as raw text.
            textWriter.WriteElementString(STRVAR & "NameOfSpouse", sprITR2Sch5A_Sheet1.Cells(0, 2).Text)
            textWriter.WriteElementString(STRVAR & "PANOfSpouse", sprITR2Sch5A_Sheet1.Cells(1, 2).Text)

            ' Each head reads its four amounts from columns 2 to 5 of one row: house property from
            ' row 3, capital gains from row 5, other sources from row 6 and the total from row 7.
            ' Rows 2 and 4 are not read.
            textWriter.WriteStartElement(STRVAR & "HPHeadIncome")
            textWriter.WriteElementString(STRVAR & "IncRecvdUndHead", Val(sprITR2Sch5A_Sheet1.Cells(3, 2).Value))
            textWriter.WriteElementString(STRVAR & "AmtApprndOfSpouse", Val(sprITR2Sch5A_Sheet1.Cells(3, 3).Value))
            textWriter.WriteElementString(STRVAR & "AmtTDSDeducted", Val(sprITR2Sch5A_Sheet1.Cells(3, 4).Value))
            textWriter.WriteElementString(STRVAR & "TDSApprndOfSpouse", Val(sprITR2Sch5A_Sheet1.Cells(3, 5).Value))
            textWriter.WriteEndElement()
            textWriter.WriteStartElement(STRVAR & "CapGainHeadIncome")
            textWriter.WriteElementString(STRVAR & "IncRecvdUndHead", Val(sprITR2Sch5A_Sheet1.Cells(5, 2).Value))
            textWriter.WriteElementString(STRVAR & "AmtApprndOfSpouse", Val(sprITR2Sch5A_Sheet1.Cells(5, 3).Value))
            textWriter.WriteElementString(STRVAR & "AmtTDSDeducted", Val(sprITR2Sch5A_Sheet1.Cells(5, 4).Value))
            textWriter.WriteElementString(STRVAR & "TDSApprndOfSpouse", Val(sprITR2Sch5A_Sheet1.Cells(5, 5).Value))
            textWriter.WriteEndElement()
            textWriter.WriteStartElement(STRVAR & "OtherSourcesHeadIncome")
            textWriter.WriteElementString(STRVAR & "IncRecvdUndHead", Val(sprITR2Sch5A_Sheet1.Cells(6, 2).Value))
            textWriter.WriteElementString(STRVAR & "AmtApprndOfSpouse", Val(sprITR2Sch5A_Sheet1.Cells(6, 3).Value))
            textWriter.WriteElementString(STRVAR & "AmtTDSDeducted", Val(sprITR2Sch5A_Sheet1.Cells(6, 4).Value))
            textWriter.WriteElementString(STRVAR & "TDSApprndOfSpouse", Val(sprITR2Sch5A_Sheet1.Cells(6, 5).Value))
            textWriter.WriteEndElement()
            ' The total row is taken from the grid cells as they stand, not computed here from the
            ' three head rows.
            textWriter.WriteStartElement(STRVAR & "TotalHeadIncome")
            textWriter.WriteElementString(STRVAR & "IncRecvdUndHead", Val(sprITR2Sch5A_Sheet1.Cells(7, 2).Value))
            textWriter.WriteElementString(STRVAR & "AmtApprndOfSpouse", Val(sprITR2Sch5A_Sheet1.Cells(7, 3).Value))
            textWriter.WriteElementString(STRVAR & "AmtTDSDeducted", Val(sprITR2Sch5A_Sheet1.Cells(7, 4).Value))
            textWriter.WriteElementString(STRVAR & "TDSApprndOfSpouse", Val(sprITR2Sch5A_Sheet1.Cells(7, 5).Value))
            textWriter.WriteEndElement()
            ' Closes Schedule5A2014 after the four head groups, leaving the writer back at the
            ' caller's level.
            textWriter.WriteEndElement()
        End If
        ' strAY is compared as text. With the fixed "yyyy-yy" width, text order matches year
        ' order: "2015-16" sorts below "2016-17" at the fourth character and skips the block,
        ' while "2017-18" passes. The block also needs the combined total in cell (8,5) to be
        ' above zero, so a year that qualifies but has a zero total writes nothing.
        If strAY >= "2016-17" And Val(sprSchAL_Sheet1.Cells(8, 5).Value) > 0 Then
            textWriter.WriteStartElement(STRVAR & "ScheduleAL")
            ' All values are read from column 5: land and building from rows 2 and 3, movable
            ' items from rows 5 to 8, and the liability from row 9.
            textWriter.WriteElementString(STRVAR & "ImmovableAssetLand", Val(sprSchAL_Sheet1.Cells(2, 5).Value))
            textWriter.WriteElementString(STRVAR & "ImmovableAssetBuilding", Val(sprSchAL_Sheet1.Cells(3, 5).Value))
            textWriter.WriteStartElement(STRVAR & "MovableAsset")
            textWriter.WriteElementString(STRVAR & "CashInHand", Val(sprSchAL_Sheet1.Cells(5, 5).Value))
            textWriter.WriteElementString(STRVAR & "JewelleryBullionEtc", Val(sprSchAL_Sheet1.Cells(6, 5).Value))
            textWriter.WriteElementString(STRVAR & "VehiclYachtsBoatsAircrafts", Val(sprSchAL_Sheet1.Cells(7, 5).Value))
            ' The combined total is written inside MovableAsset, after the three movable items. It
            ' is the same cell that gated the whole block.
            textWriter.WriteElementString(STRVAR & "TotalImmovablMovablAssets", Val(sprSchAL_Sheet1.Cells(8, 5).Value))
            textWriter.WriteEndElement()
            ' The liability is written after MovableAsset closes, so it sits beside the
            ' immovable-asset elements directly under ScheduleAL.
            textWriter.WriteElementString(STRVAR & "LiabilityInRelatAssets", Val(sprSchAL_Sheet1.Cells(9, 5).Value))
            textWriter.WriteEndElement()
        End If

    End Sub

End Class
