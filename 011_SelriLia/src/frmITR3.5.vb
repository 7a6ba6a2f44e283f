' Writes the foreign-income, tax-relief, foreign-asset, spouse-apportionment and
' assets-and-liabilities sections of the return XML. It reads the form's spread grids, combo boxes
' and text boxes and streams elements to an XmlTextWriter supplied by the caller. One method walks
' the grids in a fixed order: the FSI grid, then TR, then the FA grids, then 5A, then AL, so the
' output follows the same order. The FSI pass writes temporary markers into column 9 of its grid
' to group rows by country, then clears them, so that grid changes while the method runs. Row
' counts, exact combo-box texts and the form-level strAY year string decide which optional blocks
' appear.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Xml
Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every element name is STRVAR followed by a fixed name, so the caller controls the leading
    ''' text of every name written here. Each WriteStartElement is matched by a WriteEndElement
    ''' inside the same block, so the writer ends at the nesting depth it had on entry. Numeric
    ''' cells go through Val, which reads the leading number of the text and gives 0 when there is
    ''' none. The resulting Double is converted implicitly to the string that WriteElementString
    ''' takes.
    ''' </summary>
    Private Sub GenerateScheduleFSITRFA5A(ByRef textWriter As XmlTextWriter, ByVal STRVAR As String)

        ' One counter is shared by every row loop below. Because it is a Short, it can only index
        ' rows up to 32767.
        Dim cnt2 As Short = 0
        ' The FSI block is written only when the grid has at least one non-empty row. Rows are
        ' read from index 0 to NonEmptyRowCount - 1, so the data is expected to sit in consecutive
        ' rows starting at the top.
        If sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0 Then

            ' A single container holds all the per-country groups written by the loop below.
            textWriter.WriteStartElement(STRVAR & "ItrScheduleFsiAy2014")
            Dim cntfsi As Integer
            ' Each row either starts a country group or is skipped because an earlier group
            ' already absorbed it. The column 9 marker tells the two cases apart.
            For cnt2 = 0 To sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1 Step 1

                Dim cntfsj As Integer
                Dim StrCou As String
                Dim StrCouRow As String
                Dim isSal As Integer

                ' These four totals hold the per-country sums of columns 4 to 7 across the income
                ' heads found below. They are reset for every outer row and written out in
                ' TotalCountryWise.
                Dim sumInc As Double = 0
                Dim sumTX As Double = 0
                Dim sumTXAble As Double = 0
                Dim sumReAble As Double = 0
                Dim strCp As String
                ' Column 9 is used only as a scratch marker here. Any non-empty value means an
                ' earlier group has already consumed this row, so the row must not start a new
                ' country block.
                strCp = sprITR2SchdFSI_Sheet1.Cells(cnt2, 9).Text


                ' A group starts on a row that has a country name and no marker. Example: rows
                ' A-Salary, B-Salary, A-Capital Gain give a group for A at row 0 that also takes
                ' row 2, and a group for B at row 1. Row 2 is then skipped when the outer loop
                ' reaches it.
                If sprITR2SchdFSI_Sheet1.Cells(cnt2, 0).Text <> "" And strCp = "" Then
                    textWriter.WriteStartElement(STRVAR & "ScheduleFsiAy2014")
                    textWriter.WriteElementString(STRVAR & "CountryName", sprITR2SchdFSI_Sheet1.Cells(cnt2, 0).Text)
                    StrCou = sprITR2SchdFSI_Sheet1.Cells(cnt2, 0).Text
                    textWriter.WriteElementString(STRVAR & "CountryCode", sprITR2SchdFSI_Sheet1.Cells(cnt2, 1).Text)
                    textWriter.WriteElementString(STRVAR & "TaxIdentificationNo", sprITR2SchdFSI_Sheet1.Cells(cnt2, 2).Text)
                    ' The starting row is marked at once, so it is never reused. If its head text
                    ' matches none of the five heads searched below, its amounts appear in no head
                    ' element and in no total.
                    sprITR2SchdFSI_Sheet1.Cells(cnt2, 9).Text = "1"

                    ' Searches from the group's first row onward for the first row with the same
                    ' country name and the head Salary. Rows above cnt2 need no search, because
                    ' any earlier unmarked row would already have started its own group and been
                    ' marked. A second Salary row for the same country stays unmarked, so it opens
                    ' another group for that country when the outer loop reaches it.
                    isSal = 0
                    For cntfsi = cnt2 To sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1 Step 1
                        StrCouRow = sprITR2SchdFSI_Sheet1.Cells(cntfsi, 0).Text
                        If StrCou = StrCouRow And sprITR2SchdFSI_Sheet1.Cells(cntfsi, 3).Text = "Salary" Then
                            isSal = 1
                            sprITR2SchdFSI_Sheet1.Cells(cntfsi, 9).Text = "1"
                            textWriter.WriteStartElement(STRVAR & "IncFromSal")
                            ' Each amount is written and added to the country total in the same
                            ' step. As a result, every TotalCountryWise value equals the sum of
                            ' the matching values in the five head elements.
                            textWriter.WriteElementString(STRVAR & "IncFrmOutsideInd", Val(sprITR2SchdFSI_Sheet1.Cells(cntfsi, 4).Value))
                            sumInc = sumInc + Val(sprITR2SchdFSI_Sheet1.Cells(cntfsi, 4).Value)
                            textWriter.WriteElementString(STRVAR & "TaxPaidOutsideInd", Val(sprITR2SchdFSI_Sheet1.Cells(cntfsi, 5).Value))
                            sumTX = sumTX + Val(sprITR2SchdFSI_Sheet1.Cells(cntfsi, 5).Value)
                            textWriter.WriteElementString(STRVAR & "TaxPayableinInd", Val(sprITR2SchdFSI_Sheet1.Cells(cntfsi, 6).Value))
                            sumTXAble = sumTXAble + Val(sprITR2SchdFSI_Sheet1.Cells(cntfsi, 6).Value)
                            textWriter.WriteElementString(STRVAR & "TaxReliefinInd", Val(sprITR2SchdFSI_Sheet1.Cells(cntfsi, 7).Value))
                            sumReAble = sumReAble + Val(sprITR2SchdFSI_Sheet1.Cells(cntfsi, 7).Value)
                            ' Column 8 is copied as text and has no counterpart in the country
                            ' totals.
                            textWriter.WriteElementString(STRVAR & "DTAAReliefUs90or90A", sprITR2SchdFSI_Sheet1.Cells(cntfsi, 8).Text)
                            textWriter.WriteEndElement()
                            ' Exit For stops at the first match, which limits each head to one row
                            ' per group.
                            Exit For
                        End If
                    Next
                    ' When no row exists for this head, the element is still written with zero
                    ' amounts and an empty relief field. So every country block carries all five
                    ' heads in the fixed order Salary, House Property, Business or Profession,
                    ' Capital Gain, Other Sources.
                    If isSal = 0 Then
                        textWriter.WriteStartElement(STRVAR & "IncFromSal")
                        ' The literal 0 is converted implicitly to the text 0 for the element.
                        textWriter.WriteElementString(STRVAR & "IncFrmOutsideInd", 0)
                        textWriter.WriteElementString(STRVAR & "TaxPaidOutsideInd", 0)
                        textWriter.WriteElementString(STRVAR & "TaxPayableinInd", 0)
                        textWriter.WriteElementString(STRVAR & "TaxReliefinInd", 0)
                        textWriter.WriteElementString(STRVAR & "DTAAReliefUs90or90A", "")
                        textWriter.WriteEndElement()
                    End If

                    ' isSal is reset, so it acts as the found flag for the House Property search
                    ' alone.
                    isSal = 0
                    For cntfsi = cnt2 To sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1 Step 1
                        StrCouRow = sprITR2SchdFSI_Sheet1.Cells(cntfsi, 0).Text
                        ' The head text must match exactly, spacing included, just as the country
                        ' name must equal the group's country text.
                        If StrCou = StrCouRow And sprITR2SchdFSI_Sheet1.Cells(cntfsi, 3).Text = "House Property" Then
                            isSal = 1
                            sprITR2SchdFSI_Sheet1.Cells(cntfsi, 9).Text = "1"
                            textWriter.WriteStartElement(STRVAR & "IncFromHP")
                            textWriter.WriteElementString(STRVAR & "IncFrmOutsideInd", Val(sprITR2SchdFSI_Sheet1.Cells(cntfsi, 4).Value))
                            sumInc = sumInc + Val(sprITR2SchdFSI_Sheet1.Cells(cntfsi, 4).Value)
                            textWriter.WriteElementString(STRVAR & "TaxPaidOutsideInd", Val(sprITR2SchdFSI_Sheet1.Cells(cntfsi, 5).Value))
                            sumTX = sumTX + Val(sprITR2SchdFSI_Sheet1.Cells(cntfsi, 5).Value)
                            textWriter.WriteElementString(STRVAR & "TaxPayableinInd", Val(sprITR2SchdFSI_Sheet1.Cells(cntfsi, 6).Value))
                            sumTXAble = sumTXAble + Val(sprITR2SchdFSI_Sheet1.Cells(cntfsi, 6).Value)
                            textWriter.WriteElementString(STRVAR & "TaxReliefinInd", Val(sprITR2SchdFSI_Sheet1.Cells(cntfsi, 7).Value))
                            sumReAble = sumReAble + Val(sprITR2SchdFSI_Sheet1.Cells(cntfsi, 7).Value)
                            textWriter.WriteElementString(STRVAR & "DTAAReliefUs90or90A", sprITR2SchdFSI_Sheet1.Cells(cntfsi, 8).Text)
                            textWriter.WriteEndElement()
                            Exit For
                        End If
                    Next
                    If isSal = 0 Then
                        textWriter.WriteStartElement(STRVAR & "IncFromHP")
                        textWriter.WriteElementString(STRVAR & "IncFrmOutsideInd", 0)
                        textWriter.WriteElementString(STRVAR & "TaxPaidOutsideInd", 0)
                        textWriter.WriteElementString(STRVAR & "TaxPayableinInd", 0)
                        textWriter.WriteElementString(STRVAR & "TaxReliefinInd", 0)
                        textWriter.WriteElementString(STRVAR & "DTAAReliefUs90or90A", "")
                        textWriter.WriteEndElement()
                    End If

                    ' Same search and default handling for the Business or Profession head.
                    isSal = 0
                    For cntfsi = cnt2 To sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1 Step 1
                        StrCouRow = sprITR2SchdFSI_Sheet1.Cells(cntfsi, 0).Text
                        If StrCou = StrCouRow And sprITR2SchdFSI_Sheet1.Cells(cntfsi, 3).Text = "Business or Profession" Then
                            isSal = 1
                            sprITR2SchdFSI_Sheet1.Cells(cntfsi, 9).Text = "1"
                            textWriter.WriteStartElement(STRVAR & "IncFromBusiness")
                            textWriter.WriteElementString(STRVAR & "IncFrmOutsideInd", Val(sprITR2SchdFSI_Sheet1.Cells(cntfsi, 4).Value))
                            sumInc = sumInc + Val(sprITR2SchdFSI_Sheet1.Cells(cntfsi, 4).Value)
                            textWriter.WriteElementString(STRVAR & "TaxPaidOutsideInd", Val(sprITR2SchdFSI_Sheet1.Cells(cntfsi, 5).Value))
                            sumTX = sumTX + Val(sprITR2SchdFSI_Sheet1.Cells(cntfsi, 5).Value)
                            textWriter.WriteElementString(STRVAR & "TaxPayableinInd", Val(sprITR2SchdFSI_Sheet1.Cells(cntfsi, 6).Value))
                            sumTXAble = sumTXAble + Val(sprITR2SchdFSI_Sheet1.Cells(cntfsi, 6).Value)
                            textWriter.WriteElementString(STRVAR & "TaxReliefinInd", Val(sprITR2SchdFSI_Sheet1.Cells(cntfsi, 7).Value))
                            sumReAble = sumReAble + Val(sprITR2SchdFSI_Sheet1.Cells(cntfsi, 7).Value)
                            textWriter.WriteElementString(STRVAR & "DTAAReliefUs90or90A", sprITR2SchdFSI_Sheet1.Cells(cntfsi, 8).Text)
                            textWriter.WriteEndElement()
                            Exit For
                        End If
                    Next
                    If isSal = 0 Then
                        textWriter.WriteStartElement(STRVAR & "IncFromBusiness")
                        textWriter.WriteElementString(STRVAR & "IncFrmOutsideInd", 0)
                        textWriter.WriteElementString(STRVAR & "TaxPaidOutsideInd", 0)
                        textWriter.WriteElementString(STRVAR & "TaxPayableinInd", 0)
                        textWriter.WriteElementString(STRVAR & "TaxReliefinInd", 0)
                        textWriter.WriteElementString(STRVAR & "DTAAReliefUs90or90A", "")
                        textWriter.WriteEndElement()
                    End If

                    ' Same search and default handling for the Capital Gain head.
                    isSal = 0
                    For cntfsi = cnt2 To sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1 Step 1
                        StrCouRow = sprITR2SchdFSI_Sheet1.Cells(cntfsi, 0).Text
                        If StrCou = StrCouRow And sprITR2SchdFSI_Sheet1.Cells(cntfsi, 3).Text = "Capital Gain" Then
                            isSal = 1
                            sprITR2SchdFSI_Sheet1.Cells(cntfsi, 9).Text = "1"
                            textWriter.WriteStartElement(STRVAR & "IncCapGain")
                            textWriter.WriteElementString(STRVAR & "IncFrmOutsideInd", Val(sprITR2SchdFSI_Sheet1.Cells(cntfsi, 4).Value))
                            sumInc = sumInc + Val(sprITR2SchdFSI_Sheet1.Cells(cntfsi, 4).Value)
                            textWriter.WriteElementString(STRVAR & "TaxPaidOutsideInd", Val(sprITR2SchdFSI_Sheet1.Cells(cntfsi, 5).Value))
                            sumTX = sumTX + Val(sprITR2SchdFSI_Sheet1.Cells(cntfsi, 5).Value)
                            textWriter.WriteElementString(STRVAR & "TaxPayableinInd", Val(sprITR2SchdFSI_Sheet1.Cells(cntfsi, 6).Value))
                            sumTXAble = sumTXAble + Val(sprITR2SchdFSI_Sheet1.Cells(cntfsi, 6).Value)
                            textWriter.WriteElementString(STRVAR & "TaxReliefinInd", Val(sprITR2SchdFSI_Sheet1.Cells(cntfsi, 7).Value))
                            sumReAble = sumReAble + Val(sprITR2SchdFSI_Sheet1.Cells(cntfsi, 7).Value)
                            textWriter.WriteElementString(STRVAR & "DTAAReliefUs90or90A", sprITR2SchdFSI_Sheet1.Cells(cntfsi, 8).Text)
                            textWriter.WriteEndElement()
                            Exit For
                        End If
                    Next
                    If isSal = 0 Then
                        textWriter.WriteStartElement(STRVAR & "IncCapGain")
                        textWriter.WriteElementString(STRVAR & "IncFrmOutsideInd", 0)
                        textWriter.WriteElementString(STRVAR & "TaxPaidOutsideInd", 0)
                        textWriter.WriteElementString(STRVAR & "TaxPayableinInd", 0)
                        textWriter.WriteElementString(STRVAR & "TaxReliefinInd", 0)
                        textWriter.WriteElementString(STRVAR & "DTAAReliefUs90or90A", "")
                        textWriter.WriteEndElement()
                    End If

                    ' Same search and default handling for the Other Sources head, the last of the
                    ' five.
                    isSal = 0
                    For cntfsi = cnt2 To sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1 Step 1
                        StrCouRow = sprITR2SchdFSI_Sheet1.Cells(cntfsi, 0).Text
                        If StrCou = StrCouRow And sprITR2SchdFSI_Sheet1.Cells(cntfsi, 3).Text = "Other Sources" Then
                            isSal = 1
                            sprITR2SchdFSI_Sheet1.Cells(cntfsi, 9).Text = "1"
                            textWriter.WriteStartElement(STRVAR & "IncOthSrc")
                            textWriter.WriteElementString(STRVAR & "IncFrmOutsideInd", Val(sprITR2SchdFSI_Sheet1.Cells(cntfsi, 4).Value))
                            sumInc = sumInc + Val(sprITR2SchdFSI_Sheet1.Cells(cntfsi, 4).Value)
                            textWriter.WriteElementString(STRVAR & "TaxPaidOutsideInd", Val(sprITR2SchdFSI_Sheet1.Cells(cntfsi, 5).Value))
                            sumTX = sumTX + Val(sprITR2SchdFSI_Sheet1.Cells(cntfsi, 5).Value)
                            textWriter.WriteElementString(STRVAR & "TaxPayableinInd", Val(sprITR2SchdFSI_Sheet1.Cells(cntfsi, 6).Value))
                            sumTXAble = sumTXAble + Val(sprITR2SchdFSI_Sheet1.Cells(cntfsi, 6).Value)
                            textWriter.WriteElementString(STRVAR & "TaxReliefinInd", Val(sprITR2SchdFSI_Sheet1.Cells(cntfsi, 7).Value))
                            sumReAble = sumReAble + Val(sprITR2SchdFSI_Sheet1.Cells(cntfsi, 7).Value)
                            textWriter.WriteElementString(STRVAR & "DTAAReliefUs90or90A", sprITR2SchdFSI_Sheet1.Cells(cntfsi, 8).Text)
                            textWriter.WriteEndElement()

                            Exit For
                        End If
                    Next
                    If isSal = 0 Then
                        textWriter.WriteStartElement(STRVAR & "IncOthSrc")
                        textWriter.WriteElementString(STRVAR & "IncFrmOutsideInd", 0)
                        textWriter.WriteElementString(STRVAR & "TaxPaidOutsideInd", 0)
                        textWriter.WriteElementString(STRVAR & "TaxPayableinInd", 0)
                        textWriter.WriteElementString(STRVAR & "TaxReliefinInd", 0)
                        textWriter.WriteElementString(STRVAR & "DTAAReliefUs90or90A", "")
                        textWriter.WriteEndElement()
                    End If

                    ' Writes the country totals. Example: Salary income 100 and Capital Gain
                    ' income 50 with no other rows for the country give IncFrmOutsideInd 150,
                    ' because the missing heads contribute their written zeros.
                    textWriter.WriteStartElement(STRVAR & "TotalCountryWise")
                    textWriter.WriteElementString(STRVAR & "IncFrmOutsideInd", sumInc)
                    textWriter.WriteElementString(STRVAR & "TaxPaidOutsideInd", sumTX)
                    textWriter.WriteElementString(STRVAR & "TaxPayableinInd", sumTXAble)
                    textWriter.WriteElementString(STRVAR & "TaxReliefinInd", sumReAble)
                    textWriter.WriteEndElement()
                    ' The second WriteEndElement closes the ScheduleFsiAy2014 opened for this
                    ' country.
                    textWriter.WriteEndElement()
                End If
            Next
            ' Closes the outer container. It stays empty when no row has a country name in column
            ' 0.
            textWriter.WriteEndElement()
        End If


        ' Clears every marker set above, so the next export starts with unmarked rows. This runs
        ' even when the FSI block was skipped, and the loop body then never executes. Text already
        ' in column 9 on entry would stop its row from starting a group, so the column is expected
        ' to be blank when the method is called.
        For cnt2 = 0 To sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1 Step 1
            sprITR2SchdFSI_Sheet1.Cells(cnt2, 9).Text = ""
        Next

        ' The TR block writes one ScheduleTR element per non-empty row, with no grouping. It then
        ' appends totals taken from the form's text boxes; they are not recomputed from these
        ' rows.
        If sprITR2SchdTR_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR & "ScheduleTR1")
            ' Each row maps columns 0 to 4 in order. The two amounts go through Val, so a blank
            ' cell gives 0.
            For cnt2 = 0 To sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1 Step 1
                textWriter.WriteStartElement(STRVAR & "ScheduleTR")
                textWriter.WriteElementString(STRVAR & "CountryName", sprITR2SchdTR_Sheet1.Cells(cnt2, 0).Text)
                textWriter.WriteElementString(STRVAR & "CountryCode", sprITR2SchdTR_Sheet1.Cells(cnt2, 1).Text)
                textWriter.WriteElementString(STRVAR & "TaxIdentificationNo", sprITR2SchdTR_Sheet1.Cells(cnt2, 2).Text)
                textWriter.WriteElementString(STRVAR & "TaxPaidOutsideIndia", Val(sprITR2SchdTR_Sheet1.Cells(cnt2, 3).Value))
                textWriter.WriteElementString(STRVAR & "TaxReliefOutsideIndia", Val(sprITR2SchdTR_Sheet1.Cells(cnt2, 4).Value))
                ' When the relief-section cell is blank, the element is left out entirely rather
                ' than written empty.
                If sprITR2SchdTR_Sheet1.Cells(cnt2, 5).Text <> "" Then
                    textWriter.WriteElementString(STRVAR & "ReliefClaimedUsSection", sprITR2SchdTR_Sheet1.Cells(cnt2, 5).Text)
                End If
                textWriter.WriteEndElement()

            Next

            ' The three totals come from text boxes filled elsewhere on the form, so they can
            ' differ from the sum of the rows written just above.
            textWriter.WriteElementString(STRVAR & "TotalTaxPaidOutsideIndia", Val(txtTotTaxOnFSI.Text))
            textWriter.WriteElementString(STRVAR & "TaxReliefOutsideIndiaDTAA", Val(txtTotIncDTAAppl.Text))
            textWriter.WriteElementString(STRVAR & "TaxReliefOutsideIndiaNotDTAA", Val(txtTotIncDTANotAppl.Text))
            ' The flag is written only for the exact texts Yes and No, and any other combo text
            ' leaves out the flag and the refund details. The refund amount and the relief year
            ' are copied as raw text, without Val.
            If cboTR.Text = "Yes" Then
                textWriter.WriteElementString(STRVAR & "TaxPaidOutsideIndFlg", "YES")
                textWriter.WriteElementString(STRVAR & "AmtTaxRefunded", txtTotalTaxRefund.Text)
                textWriter.WriteElementString(STRVAR & "AssmtYrTaxRelief", txtTaxReliefAY.Text)
            ElseIf cboTR.Text = "No" Then
                textWriter.WriteElementString(STRVAR & "TaxPaidOutsideIndFlg", "NO")
            End If
            textWriter.WriteEndElement()
        End If


        ' The FA container opens when any of the six grids FAA to FAF has rows. The FAG grid is
        ' not part of this test, so FAG rows are written only when at least one of the other six
        ' grids also has rows.
        If sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0 Or sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0 Or sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0 Or sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0 Or sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0 Or sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR & "ScheduleFA")
            If sprSchITR2FAA_Sheet1.NonEmptyRowCount <> 0 Then
                For cnt2 = 0 To sprSchITR2FAA_Sheet1.NonEmptyRowCount - 1 Step 1
                    ' Each bank row becomes one element. Its child order is fixed: country,
                    ' optional zip, bank details, status, account, optional IBAN, date, then
                    ' amounts.
                    textWriter.WriteStartElement(STRVAR & "DetailsForiegnBank")
                    textWriter.WriteElementString(STRVAR & "CountryName", sprSchITR2FAA_Sheet1.Cells(cnt2, 0).Text)
                    textWriter.WriteElementString(STRVAR & "CountryCode", sprSchITR2FAA_Sheet1.Cells(cnt2, 1).Text)
                    ' strAY is compared as a string, character by character, so this is true for
                    ' any year text in the same pattern that sorts at or after 2017-18. Only then
                    ' is ZipCode read, from column 13, which sits after the other columns.
                    If strAY >= "2017-18" Then
                        textWriter.WriteElementString(STRVAR & "ZipCode", sprSchITR2FAA_Sheet1.Cells(cnt2, 13).Text)
                    End If
                    textWriter.WriteElementString(STRVAR & "Bankname", sprSchITR2FAA_Sheet1.Cells(cnt2, 2).Text)
                    textWriter.WriteElementString(STRVAR & "AddressOfBank", sprSchITR2FAA_Sheet1.Cells(cnt2, 3).Text)
                    textWriter.WriteElementString(STRVAR & "NameAsInAccount", sprSchITR2FAA_Sheet1.Cells(cnt2, 4).Text)

                    ' Grid display texts are mapped to fixed codes, and the match must be exact.
                    ' Unrecognised or blank text writes an empty OwnerStatus; the element is still
                    ' present.
                    Select Case sprSchITR2FAA_Sheet1.Cells(cnt2, 5).Text
                        Case "Owner"
                            textWriter.WriteElementString(STRVAR & "OwnerStatus", "OWNER")
                        Case "Beneficial owner"
                            textWriter.WriteElementString(STRVAR & "OwnerStatus", "BENEFICIAL_OWNER")
                        Case "Beneficiary"
                            textWriter.WriteElementString(STRVAR & "OwnerStatus", "BENIFICIARY")
                        Case Else
                            textWriter.WriteElementString(STRVAR & "OwnerStatus", "")
                    End Select

                    textWriter.WriteElementString(STRVAR & "ForeignAccountNumber", sprSchITR2FAA_Sheet1.Cells(cnt2, 6).Text)
                    ' IBANSWIFTCode is placed right after the account number and read from column
                    ' 14, again only for the later years.
                    If strAY >= "2017-18" Then
                        textWriter.WriteElementString(STRVAR & "IBANSWIFTCode", sprSchITR2FAA_Sheet1.Cells(cnt2, 14).Text)
                    End If
                    ' IsDate is checked before CDate, so text that cannot be parsed gives an empty
                    ' element. Parsable text is rewritten in yyyy-MM-dd form, and both steps use
                    ' the current culture's date settings.
                    If IsDate(sprSchITR2FAA_Sheet1.Cells(cnt2, 7).Text) Then
                        textWriter.WriteElementString(STRVAR & "AccOpenDate", CDate(sprSchITR2FAA_Sheet1.Cells(cnt2, 7).Text).ToString("yyyy-MM-dd"))
                    Else
                        textWriter.WriteElementString(STRVAR & "AccOpenDate", "")
                    End If

                    ' Val gives 0 for blank or non-numeric cells, so these three amounts are
                    ' always numeric in the output.
                    textWriter.WriteElementString(STRVAR & "PeakBalanceDuringYear", Val(sprSchITR2FAA_Sheet1.Cells(cnt2, 8).Value))
                    textWriter.WriteElementString(STRVAR & "IntrstAccured", Val(sprSchITR2FAA_Sheet1.Cells(cnt2, 9).Value))
                    textWriter.WriteElementString(STRVAR & "IntrstTaxAmt", Val(sprSchITR2FAA_Sheet1.Cells(cnt2, 10).Value))
                    ' Trim removes leading and trailing spaces from the schedule name and number
                    ' before they are written.
                    textWriter.WriteElementString(STRVAR & "IntrstTaxSch", Trim(sprSchITR2FAA_Sheet1.Cells(cnt2, 11).Text))
                    textWriter.WriteElementString(STRVAR & "IntrstTaxSchNo", Trim(sprSchITR2FAA_Sheet1.Cells(cnt2, 12).Text))
                    textWriter.WriteEndElement()
                Next
            End If
            ' Financial-interest rows follow the bank pattern, with three differences.
            ' NatureOfEntity is left out when blank, the ownership column maps Direct where the
            ' bank grid maps Owner, and the date lands in DateHeld.
            If sprITR2SchFAB_Sheet1.NonEmptyRowCount <> 0 Then
                For cnt2 = 0 To sprITR2SchFAB_Sheet1.NonEmptyRowCount - 1 Step 1
                    textWriter.WriteStartElement(STRVAR & "DetailsFinancialInterest")
                    textWriter.WriteElementString(STRVAR & "CountryName", sprITR2SchFAB_Sheet1.Cells(cnt2, 0).Text)
                    textWriter.WriteElementString(STRVAR & "CountryCode", sprITR2SchFAB_Sheet1.Cells(cnt2, 1).Text)
                    If strAY >= "2017-18" Then
                        textWriter.WriteElementString(STRVAR & "ZipCode", sprITR2SchFAB_Sheet1.Cells(cnt2, 13).Text)
                    End If
                    If sprITR2SchFAB_Sheet1.Cells(cnt2, 2).Text <> "" Then
                        textWriter.WriteElementString(STRVAR & "NatureOfEntity", sprITR2SchFAB_Sheet1.Cells(cnt2, 2).Text)
                    End If
                    textWriter.WriteElementString(STRVAR & "NameOfEntity", sprITR2SchFAB_Sheet1.Cells(cnt2, 3).Text)
                    textWriter.WriteElementString(STRVAR & "AddressOfEntity", sprITR2SchFAB_Sheet1.Cells(cnt2, 4).Text)
                    Select Case sprITR2SchFAB_Sheet1.Cells(cnt2, 5).Text
                        Case "Direct"
                            textWriter.WriteElementString(STRVAR & "NatureOfInt", "DIRECT")
                        Case "Beneficial owner"
                            textWriter.WriteElementString(STRVAR & "NatureOfInt", "BENEFICIAL_OWNER")
                        Case "Beneficiary"
                            textWriter.WriteElementString(STRVAR & "NatureOfInt", "BENIFICIARY")
                        Case Else
                            textWriter.WriteElementString(STRVAR & "NatureOfInt", "")
                    End Select
                    ' Uses the same IsDate-then-CDate handling as the bank open date, applied here
                    ' to column 6.
                    If IsDate(sprITR2SchFAB_Sheet1.Cells(cnt2, 6).Text) Then
                        textWriter.WriteElementString(STRVAR & "DateHeld", CDate(sprITR2SchFAB_Sheet1.Cells(cnt2, 6).Text).ToString("yyyy-MM-dd"))
                    Else
                        textWriter.WriteElementString(STRVAR & "DateHeld", "")
                    End If
                    textWriter.WriteElementString(STRVAR & "TotalInvestment", Val(sprITR2SchFAB_Sheet1.Cells(cnt2, 7).Value))
                    textWriter.WriteElementString(STRVAR & "IncFromInt", Val(sprITR2SchFAB_Sheet1.Cells(cnt2, 8).Value))
                    textWriter.WriteElementString(STRVAR & "NatureOfInc", Trim(sprITR2SchFAB_Sheet1.Cells(cnt2, 9).Text))
                    textWriter.WriteElementString(STRVAR & "IncTaxAmt", Val(sprITR2SchFAB_Sheet1.Cells(cnt2, 10).Value))
                    textWriter.WriteElementString(STRVAR & "IncTaxSch", Trim(sprITR2SchFAB_Sheet1.Cells(cnt2, 11).Text))
                    textWriter.WriteElementString(STRVAR & "IncTaxSchNo", Trim(sprITR2SchFAB_Sheet1.Cells(cnt2, 12).Text))
                    textWriter.WriteEndElement()
                Next
            End If
            ' For immovable property, ZipCode comes from column 11 and the address is left out
            ' when blank. Ownership uses the same three-way mapping as the financial-interest
            ' grid.
            If sprITR2SchFAC_Sheet1.NonEmptyRowCount <> 0 Then
                For cnt2 = 0 To sprITR2SchFAC_Sheet1.NonEmptyRowCount - 1 Step 1
                    textWriter.WriteStartElement(STRVAR & "DetailsImmovableProperty")
                    textWriter.WriteElementString(STRVAR & "CountryName", sprITR2SchFAC_Sheet1.Cells(cnt2, 0).Text)
                    textWriter.WriteElementString(STRVAR & "CountryCode", sprITR2SchFAC_Sheet1.Cells(cnt2, 1).Text)
                    If strAY >= "2017-18" Then
                        textWriter.WriteElementString(STRVAR & "ZipCode", sprITR2SchFAC_Sheet1.Cells(cnt2, 11).Text)
                    End If
                    If sprITR2SchFAC_Sheet1.Cells(cnt2, 2).Text <> "" Then
                        textWriter.WriteElementString(STRVAR & "AddressOfProperty", sprITR2SchFAC_Sheet1.Cells(cnt2, 2).Text)
                    End If
                    Select Case sprITR2SchFAC_Sheet1.Cells(cnt2, 3).Text
                        Case "Direct"
                            textWriter.WriteElementString(STRVAR & "Ownership", "DIRECT")
                        Case "Beneficial owner"
                            textWriter.WriteElementString(STRVAR & "Ownership", "BENEFICIAL_OWNER")
                        Case "Beneficiary"
                            textWriter.WriteElementString(STRVAR & "Ownership", "BENIFICIARY")
                        Case Else
                            textWriter.WriteElementString(STRVAR & "Ownership", "")
                    End Select
                    ' The acquisition date in column 4 gets the same parse-or-empty handling as
                    ' the other FA dates.
                    If IsDate(sprITR2SchFAC_Sheet1.Cells(cnt2, 4).Text) Then
                        textWriter.WriteElementString(STRVAR & "DateOfAcq", CDate(sprITR2SchFAC_Sheet1.Cells(cnt2, 4).Text).ToString("yyyy-MM-dd"))
                    Else
                        textWriter.WriteElementString(STRVAR & "DateOfAcq", "")
                    End If
                    textWriter.WriteElementString(STRVAR & "TotalInvestment", Val(sprITR2SchFAC_Sheet1.Cells(cnt2, 5).Value))
                    textWriter.WriteElementString(STRVAR & "IncDrvProperty", Val(sprITR2SchFAC_Sheet1.Cells(cnt2, 6).Value))
                    textWriter.WriteElementString(STRVAR & "NatureOfInc", Trim(sprITR2SchFAC_Sheet1.Cells(cnt2, 7).Text))
                    textWriter.WriteElementString(STRVAR & "IncTaxAmt", Val(sprITR2SchFAC_Sheet1.Cells(cnt2, 8).Value))
                    textWriter.WriteElementString(STRVAR & "IncTaxSch", Trim(sprITR2SchFAC_Sheet1.Cells(cnt2, 9).Text))
                    textWriter.WriteElementString(STRVAR & "IncTaxSchNo", Trim(sprITR2SchFAC_Sheet1.Cells(cnt2, 10).Text))
                    textWriter.WriteEndElement()
                Next
            End If
            ' Other-asset rows share the immovable-property column layout, ZipCode in column 11
            ' included. NatureOfAsset is always written, even when its cell is blank.
            If sprITR2SchFAD_Sheet1.NonEmptyRowCount <> 0 Then
                For cnt2 = 0 To sprITR2SchFAD_Sheet1.NonEmptyRowCount - 1 Step 1
                    textWriter.WriteStartElement(STRVAR & "DetailsOthAssets")
                    textWriter.WriteElementString(STRVAR & "CountryName", sprITR2SchFAD_Sheet1.Cells(cnt2, 0).Text)
                    textWriter.WriteElementString(STRVAR & "CountryCode", sprITR2SchFAD_Sheet1.Cells(cnt2, 1).Text)
                    If strAY >= "2017-18" Then
                        textWriter.WriteElementString(STRVAR & "ZipCode", sprITR2SchFAD_Sheet1.Cells(cnt2, 11).Text)
                    End If
                    textWriter.WriteElementString(STRVAR & "NatureOfAsset", sprITR2SchFAD_Sheet1.Cells(cnt2, 2).Text)
                    Select Case sprITR2SchFAD_Sheet1.Cells(cnt2, 3).Text
                        Case "Direct"
                            textWriter.WriteElementString(STRVAR & "Ownership", "DIRECT")
                        Case "Beneficial owner"
                            textWriter.WriteElementString(STRVAR & "Ownership", "BENEFICIAL_OWNER")
                        Case "Beneficiary"
                            textWriter.WriteElementString(STRVAR & "Ownership", "BENIFICIARY")
                        Case Else
                            textWriter.WriteElementString(STRVAR & "Ownership", "")
                    End Select
                    ' Same date handling as above, for the acquisition date of the asset.
                    If IsDate(sprITR2SchFAD_Sheet1.Cells(cnt2, 4).Text) Then
                        textWriter.WriteElementString(STRVAR & "DateOfAcq", CDate(sprITR2SchFAD_Sheet1.Cells(cnt2, 4).Text).ToString("yyyy-MM-dd"))
                    Else
                        textWriter.WriteElementString(STRVAR & "DateOfAcq", "")
                    End If
                    textWriter.WriteElementString(STRVAR & "TotalInvestment", Val(sprITR2SchFAD_Sheet1.Cells(cnt2, 5).Value))
                    textWriter.WriteElementString(STRVAR & "IncDrvAsset", Val(sprITR2SchFAD_Sheet1.Cells(cnt2, 6).Value))
                    textWriter.WriteElementString(STRVAR & "NatureOfInc", Trim(sprITR2SchFAD_Sheet1.Cells(cnt2, 7).Text))
                    textWriter.WriteElementString(STRVAR & "IncTaxAmt", Val(sprITR2SchFAD_Sheet1.Cells(cnt2, 8).Value))
                    textWriter.WriteElementString(STRVAR & "IncTaxSch", Trim(sprITR2SchFAD_Sheet1.Cells(cnt2, 9).Text))
                    textWriter.WriteElementString(STRVAR & "IncTaxSchNo", Trim(sprITR2SchFAD_Sheet1.Cells(cnt2, 10).Text))
                    textWriter.WriteEndElement()
                Next
            End If
            ' Signing-authority rows start with the institution, not the country. For the later
            ' years, country name, code and zip come from columns 10 to 12 and follow the
            ' institution address. Every text cell is trimmed.
            If sprITR2SchFAE_Sheet1.NonEmptyRowCount <> 0 Then
                For cnt2 = 0 To sprITR2SchFAE_Sheet1.NonEmptyRowCount - 1 Step 1
                    textWriter.WriteStartElement(STRVAR & "DetailsOfAccntsHvngSigningAuth")
                    textWriter.WriteElementString(STRVAR & "NameOfInstitution", Trim(sprITR2SchFAE_Sheet1.Cells(cnt2, 0).Text))
                    textWriter.WriteElementString(STRVAR & "AddressOfInstitution", Trim(sprITR2SchFAE_Sheet1.Cells(cnt2, 1).Text))
                    If strAY >= "2017-18" Then
                        textWriter.WriteElementString(STRVAR & "CountryName", Trim(sprITR2SchFAE_Sheet1.Cells(cnt2, 10).Text))
                        textWriter.WriteElementString(STRVAR & "CountryCode", Trim(sprITR2SchFAE_Sheet1.Cells(cnt2, 11).Text))
                        textWriter.WriteElementString(STRVAR & "ZipCode", Trim(sprITR2SchFAE_Sheet1.Cells(cnt2, 12).Text))
                    End If
                    textWriter.WriteElementString(STRVAR & "NameMentionedInAccnt", Trim(sprITR2SchFAE_Sheet1.Cells(cnt2, 2).Text))
                    textWriter.WriteElementString(STRVAR & "InstitutionAccountNumber", Trim(sprITR2SchFAE_Sheet1.Cells(cnt2, 3).Text))
                    textWriter.WriteElementString(STRVAR & "PeakBalanceOrInvestment", Val(sprITR2SchFAE_Sheet1.Cells(cnt2, 4).Value))
                    ' The flag is Y only for the exact text Yes; blank or any other text gives N.
                    If sprITR2SchFAE_Sheet1.Cells(cnt2, 5).Text = "Yes" Then
                        textWriter.WriteElementString(STRVAR & "IncAccuredTaxFlag", "Y")
                    Else
                        textWriter.WriteElementString(STRVAR & "IncAccuredTaxFlag", "N")
                    End If
                    textWriter.WriteElementString(STRVAR & "IncAccuredInAcc", Val(sprITR2SchFAE_Sheet1.Cells(cnt2, 6).Value))
                    textWriter.WriteElementString(STRVAR & "IncOfferedAmt", Val(sprITR2SchFAE_Sheet1.Cells(cnt2, 7).Value))
                    textWriter.WriteElementString(STRVAR & "IncOfferedSch", Trim(sprITR2SchFAE_Sheet1.Cells(cnt2, 8).Text))
                    textWriter.WriteElementString(STRVAR & "IncOfferedSchNo", Trim(sprITR2SchFAE_Sheet1.Cells(cnt2, 9).Text))
                    textWriter.WriteEndElement()
                Next
            End If
            ' Trust rows read the most columns of any FA grid: names and addresses in columns 2 to
            ' 9, the date in 10, the flag in 11, amounts and schedule in 12 to 15, and ZipCode in
            ' 16 for the later years.
            If sprITR2SchFAF_Sheet1.NonEmptyRowCount <> 0 Then
                For cnt2 = 0 To sprITR2SchFAF_Sheet1.NonEmptyRowCount - 1 Step 1
                    textWriter.WriteStartElement(STRVAR & "DetailsOfTrustOutIndiaTrustee")
                    textWriter.WriteElementString(STRVAR & "CountryName", Trim(sprITR2SchFAF_Sheet1.Cells(cnt2, 0).Text))
                    textWriter.WriteElementString(STRVAR & "CountryCode", Trim(sprITR2SchFAF_Sheet1.Cells(cnt2, 1).Text))
                    If strAY >= "2017-18" Then
                        textWriter.WriteElementString(STRVAR & "ZipCode", Trim(sprITR2SchFAF_Sheet1.Cells(cnt2, 16).Text))
                    End If
                    textWriter.WriteElementString(STRVAR & "NameOfTrust", Trim(sprITR2SchFAF_Sheet1.Cells(cnt2, 2).Text))
                    textWriter.WriteElementString(STRVAR & "AddressOfTrust", Trim(sprITR2SchFAF_Sheet1.Cells(cnt2, 3).Text))
                    textWriter.WriteElementString(STRVAR & "NameOfOtherTrustees", Trim(sprITR2SchFAF_Sheet1.Cells(cnt2, 4).Text))
                    textWriter.WriteElementString(STRVAR & "AddressOfOtherTrustees", Trim(sprITR2SchFAF_Sheet1.Cells(cnt2, 5).Text))
                    textWriter.WriteElementString(STRVAR & "NameOfSettlor", Trim(sprITR2SchFAF_Sheet1.Cells(cnt2, 6).Text))
                    textWriter.WriteElementString(STRVAR & "AddressOfSettlor", Trim(sprITR2SchFAF_Sheet1.Cells(cnt2, 7).Text))
                    textWriter.WriteElementString(STRVAR & "NameOfBeneficiaries", Trim(sprITR2SchFAF_Sheet1.Cells(cnt2, 8).Text))
                    textWriter.WriteElementString(STRVAR & "AddressOfBeneficiaries", Trim(sprITR2SchFAF_Sheet1.Cells(cnt2, 9).Text))
                    ' The date the interest was held gets the same parse-or-empty handling, from
                    ' column 10.
                    If IsDate(sprITR2SchFAF_Sheet1.Cells(cnt2, 10).Text) Then
                        textWriter.WriteElementString(STRVAR & "DateHeld", CDate(sprITR2SchFAF_Sheet1.Cells(cnt2, 10).Text).ToString("yyyy-MM-dd"))
                    Else
                        textWriter.WriteElementString(STRVAR & "DateHeld", "")
                    End If
                    ' UCase makes this test ignore letter case, unlike the exact Yes test for the
                    ' signing-authority grid, so yes, YES and Yes all give Y.
                    If UCase(sprITR2SchFAF_Sheet1.Cells(cnt2, 11).Text) = "YES" Then
                        textWriter.WriteElementString(STRVAR & "IncDrvTaxFlag", "Y")
                    Else
                        textWriter.WriteElementString(STRVAR & "IncDrvTaxFlag", "N")
                    End If
                    textWriter.WriteElementString(STRVAR & "IncDrvFromTrust", Val(sprITR2SchFAF_Sheet1.Cells(cnt2, 12).Value))
                    textWriter.WriteElementString(STRVAR & "IncOfferedAmt", Val(sprITR2SchFAF_Sheet1.Cells(cnt2, 13).Value))
                    textWriter.WriteElementString(STRVAR & "IncOfferedSch", Trim(sprITR2SchFAF_Sheet1.Cells(cnt2, 14).Text))
                    textWriter.WriteElementString(STRVAR & "IncOfferedSchNo", Trim(sprITR2SchFAF_Sheet1.Cells(cnt2, 15).Text))
                    textWriter.WriteEndElement()
                Next
            End If
            ' Rows from the FAG grid are written inside ScheduleFA after all the other FA rows,
            ' using the same country-first layout with ZipCode in column 10.
            If sprITR2SchFAG_Sheet1.NonEmptyRowCount <> 0 Then
                For cnt2 = 0 To sprITR2SchFAG_Sheet1.NonEmptyRowCount - 1 Step 1
                    textWriter.WriteStartElement(STRVAR & "DetailsOfOthSourcesIncOutsideIndia")
                    textWriter.WriteElementString(STRVAR & "CountryName", Trim(sprITR2SchFAG_Sheet1.Cells(cnt2, 0).Text))
                    textWriter.WriteElementString(STRVAR & "CountryCode", Trim(sprITR2SchFAG_Sheet1.Cells(cnt2, 1).Text))
                    If strAY >= "2017-18" Then
                        textWriter.WriteElementString(STRVAR & "ZipCode", Trim(sprITR2SchFAG_Sheet1.Cells(cnt2, 10).Text))
                    End If
                    textWriter.WriteElementString(STRVAR & "NameOfPerson", Trim(sprITR2SchFAG_Sheet1.Cells(cnt2, 2).Text))
                    textWriter.WriteElementString(STRVAR & "AddressOfPerson", Trim(sprITR2SchFAG_Sheet1.Cells(cnt2, 3).Text))
                    textWriter.WriteElementString(STRVAR & "IncDerived", Val(sprITR2SchFAG_Sheet1.Cells(cnt2, 4).Value))
                    textWriter.WriteElementString(STRVAR & "NatureOfInc", Trim(sprITR2SchFAG_Sheet1.Cells(cnt2, 5).Text))
                    ' Same case-insensitive Yes test as the trust grid, here on column 6.
                    If UCase(sprITR2SchFAG_Sheet1.Cells(cnt2, 6).Text) = "YES" Then
                        textWriter.WriteElementString(STRVAR & "IncDrvTaxFlag", "Y")
                    Else
                        textWriter.WriteElementString(STRVAR & "IncDrvTaxFlag", "N")
                    End If
                    ' IncOfferedAmt is written from the trimmed text of column 7, not through Val,
                    ' so a blank cell gives an empty element rather than 0.
                    textWriter.WriteElementString(STRVAR & "IncOfferedAmt", Trim(sprITR2SchFAG_Sheet1.Cells(cnt2, 7).Text))
                    textWriter.WriteElementString(STRVAR & "IncOfferedSch", Trim(sprITR2SchFAG_Sheet1.Cells(cnt2, 8).Text))
                    textWriter.WriteElementString(STRVAR & "IncOfferedSchNo", Trim(sprITR2SchFAG_Sheet1.Cells(cnt2, 9).Text))
                    textWriter.WriteEndElement()
                Next
            End If
            ' Closes ScheduleFA after whichever of the seven detail lists had rows.
            textWriter.WriteEndElement()
        End If


        ' Schedule 5A reads fixed cell positions, not row counts, and is written only when the
        ' combo text is exactly Yes. Spouse name and PAN come from column 2 of rows 0 and 1. Rows
        ' 3 to 7 each feed one head, with columns 2 to 5 mapped to IncRecvdUndHead,
        ' AmtApprndOfSpouse, AmtTDSDeducted and TDSApprndOfSpouse.
        If cboSch5A.Text = "Yes" Then

            textWriter.WriteStartElement(STRVAR & "Schedule5A2014")
            ' The spouse name and PAN are copied as raw text, without trimming or checks.
            textWriter.WriteElementString(STRVAR & "NameOfSpouse", sprITR2Sch5A_Sheet1.Cells(0, 2).Text)
            textWriter.WriteElementString(STRVAR & "PANOfSpouse", sprITR2Sch5A_Sheet1.Cells(1, 2).Text)
            textWriter.WriteStartElement(STRVAR & "HPHeadIncome")
            textWriter.WriteElementString(STRVAR & "IncRecvdUndHead", Val(sprITR2Sch5A_Sheet1.Cells(3, 2).Value))
            textWriter.WriteElementString(STRVAR & "AmtApprndOfSpouse", Val(sprITR2Sch5A_Sheet1.Cells(3, 3).Value))
            textWriter.WriteElementString(STRVAR & "AmtTDSDeducted", Val(sprITR2Sch5A_Sheet1.Cells(3, 4).Value))
            textWriter.WriteElementString(STRVAR & "TDSApprndOfSpouse", Val(sprITR2Sch5A_Sheet1.Cells(3, 5).Value))
            textWriter.WriteEndElement()


            ' Business head from row 4, using the same column mapping as the house-property head
            ' in row 3.
            textWriter.WriteStartElement(STRVAR & "BusHeadIncome")
            textWriter.WriteElementString(STRVAR & "IncRecvdUndHead", Val(sprITR2Sch5A_Sheet1.Cells(4, 2).Value))
            textWriter.WriteElementString(STRVAR & "AmtApprndOfSpouse", Val(sprITR2Sch5A_Sheet1.Cells(4, 3).Value))
            textWriter.WriteElementString(STRVAR & "AmtTDSDeducted", Val(sprITR2Sch5A_Sheet1.Cells(4, 4).Value))
            textWriter.WriteElementString(STRVAR & "TDSApprndOfSpouse", Val(sprITR2Sch5A_Sheet1.Cells(4, 5).Value))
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

            ' The total is read from grid row 7 as it stands on the form. It is not recomputed
            ' from rows 3 to 6 here.
            textWriter.WriteStartElement(STRVAR & "TotalHeadIncome")
            textWriter.WriteElementString(STRVAR & "IncRecvdUndHead", Val(sprITR2Sch5A_Sheet1.Cells(7, 2).Value))
            textWriter.WriteElementString(STRVAR & "AmtApprndOfSpouse", Val(sprITR2Sch5A_Sheet1.Cells(7, 3).Value))
            textWriter.WriteElementString(STRVAR & "AmtTDSDeducted", Val(sprITR2Sch5A_Sheet1.Cells(7, 4).Value))
            textWriter.WriteElementString(STRVAR & "TDSApprndOfSpouse", Val(sprITR2Sch5A_Sheet1.Cells(7, 5).Value))
            textWriter.WriteEndElement()
            ' The second WriteEndElement closes Schedule5A2014.
            textWriter.WriteEndElement()
        End If

        ' Case Is >= compares strAY as text, the same way the FA tests do. Later years get the
        ' conditional, grid-driven AL layout; every other value gets the fixed-cell layout.
        Select Case strAY

            Case Is >= "2017-18"

                ' sumfixed adds column 1 of every non-empty AL17 row. Only whether the result is
                ' non-zero matters, as one of the triggers below.
                Dim sumfixed As Double = 0
                For cnt2 = 0 To sprSchAL17_Sheet1.NonEmptyRowCount - 1 Step 1
                    sumfixed = sumfixed + Val(sprSchAL17_Sheet1.Cells(cnt2, 1).Value)
                Next


                ' The newer ScheduleAL is written only when at least one of these holds:
                ' txtBalanceTotalIncome above 5000000, a non-zero liability, a non-zero sumfixed,
                ' or at least one immovable or AOP row. Example: txtBalanceTotalIncome of 4000000,
                ' liability 0, blank AL17 cells and both detail grids empty give no ScheduleAL at
                ' all.
                If Val(txtBalanceTotalIncome.Text) > 5000000 Or Val(txtScheduleAL.Text) <> 0 Or sumfixed <> 0 Or sprImmovableAsset_Sheet1.NonEmptyRowCount > 0 Or sprAOPDetails_Sheet1.NonEmptyRowCount > 0 Then
                    textWriter.WriteStartElement(STRVAR & "ScheduleAL")
                    ' ImmovableFlag follows the combo alone. It does not depend on whether any
                    ' immovable rows exist.
                    textWriter.WriteElementString(STRVAR & "ImmovableFlag", If(cboImmovableFlag.Text = "Yes", "Y", "N")) 'IMMOVABLE FALG
                    ' Each immovable row becomes one element, holding its description, a nested
                    ' AddressAL and an amount.
                    For cnt2 = 0 To sprImmovableAsset_Sheet1.NonEmptyRowCount - 1 Step 1
                        textWriter.WriteStartElement(STRVAR & "ImmovableDetails")
                        textWriter.WriteElementString(STRVAR & "Description", sprImmovableAsset_Sheet1.Cells(cnt2, 0).Text)
                        textWriter.WriteStartElement(STRVAR & "AddressAL")
                        textWriter.WriteElementString(STRVAR & "ResidenceNo", sprImmovableAsset_Sheet1.Cells(cnt2, 1).Text)
                        ' Residence name and road are left out when blank, while locality, city,
                        ' state and pin are always written.
                        If sprImmovableAsset_Sheet1.Cells(cnt2, 2).Text <> "" Then
                            textWriter.WriteElementString(STRVAR & "ResidenceName", sprImmovableAsset_Sheet1.Cells(cnt2, 2).Text)
                        End If
                        If sprImmovableAsset_Sheet1.Cells(cnt2, 3).Text <> "" Then
                            textWriter.WriteElementString(STRVAR & "RoadOrStreet", sprImmovableAsset_Sheet1.Cells(cnt2, 3).Text)
                        End If
                        textWriter.WriteElementString(STRVAR & "LocalityOrArea", sprImmovableAsset_Sheet1.Cells(cnt2, 4).Text)
                        textWriter.WriteElementString(STRVAR & "CityOrTownOrDistrict", sprImmovableAsset_Sheet1.Cells(cnt2, 5).Text)
                        ' The state cell's text is passed through EncodeState before it is
                        ' written.
                        textWriter.WriteElementString(STRVAR & "StateCode", EncodeState(sprImmovableAsset_Sheet1.Cells(cnt2, 6).Text))
                        ' CountryCode is the segment after the first hyphen of the column 7 text,
                        ' so A-B gives B. Text without a hyphen leaves CountryCode out entirely,
                        ' and anything after a second hyphen is dropped.
                        If sprImmovableAsset_Sheet1.Cells(cnt2, 7).Text.Contains("-") Then
                            textWriter.WriteElementString(STRVAR & "CountryCode", Split(sprImmovableAsset_Sheet1.Cells(cnt2, 7).Text, "-")(1))
                        End If
                        textWriter.WriteElementString(STRVAR & "PinCode", sprImmovableAsset_Sheet1.Cells(cnt2, 8).Text)
                        ' Closes AddressAL; Amount must come after it, as a sibling inside
                        ' ImmovableDetails.
                        textWriter.WriteEndElement()
                        ' Amount is copied as raw text, not through Val, so a blank cell gives an
                        ' empty element.
                        textWriter.WriteElementString(STRVAR & "Amount", sprImmovableAsset_Sheet1.Cells(cnt2, 9).Text)
                        textWriter.WriteEndElement()
                    Next
                    ' MovableAsset reads fixed rows of column 1 in a different order from the
                    ' grid: rows 5 to 9 first, then rows 1 to 3. Rows 0 and 4 count towards
                    ' sumfixed above but are not written here.
                    textWriter.WriteStartElement(STRVAR & "MovableAsset")
                    textWriter.WriteElementString(STRVAR & "DepositsInBank", Val(sprSchAL17_Sheet1.Cells(5, 1).Value))
                    textWriter.WriteElementString(STRVAR & "SharesAndSecurities", Val(sprSchAL17_Sheet1.Cells(6, 1).Value))
                    textWriter.WriteElementString(STRVAR & "InsurancePolicies", Val(sprSchAL17_Sheet1.Cells(7, 1).Value))
                    textWriter.WriteElementString(STRVAR & "LoansAndAdvancesGiven", Val(sprSchAL17_Sheet1.Cells(8, 1).Value))
                    textWriter.WriteElementString(STRVAR & "CashInHand", Val(sprSchAL17_Sheet1.Cells(9, 1).Value))
                    textWriter.WriteElementString(STRVAR & "JewelleryBullionEtc", Val(sprSchAL17_Sheet1.Cells(1, 1).Value))
                    textWriter.WriteElementString(STRVAR & "ArchCollDrawPaintSulpArt", Val(sprSchAL17_Sheet1.Cells(2, 1).Value))
                    textWriter.WriteElementString(STRVAR & "VehiclYachtsBoatsAircrafts", Val(sprSchAL17_Sheet1.Cells(3, 1).Value))
                    textWriter.WriteEndElement()
                    ' The AOP flag is derived from whether AOP rows exist, unlike ImmovableFlag,
                    ' which follows the combo.
                    textWriter.WriteElementString(STRVAR & "InterstAOPFlag", If(sprAOPDetails_Sheet1.NonEmptyRowCount > 0, "Y", "N"))

                    ' AOP rows use the same AddressAL layout as immovable rows, shifted one column
                    ' to the right. Column 1 holds the firm's PAN, which is written after the
                    ' address.
                    For cnt2 = 0 To sprAOPDetails_Sheet1.NonEmptyRowCount - 1 Step 1
                        textWriter.WriteStartElement(STRVAR & "InterestHeldInaAsset")
                        textWriter.WriteElementString(STRVAR & "NameOfFirm", sprAOPDetails_Sheet1.Cells(cnt2, 0).Text)
                        textWriter.WriteStartElement(STRVAR & "AddressAL")
                        textWriter.WriteElementString(STRVAR & "ResidenceNo", sprAOPDetails_Sheet1.Cells(cnt2, 2).Text)
                        If sprAOPDetails_Sheet1.Cells(cnt2, 3).Text <> "" Then
                            textWriter.WriteElementString(STRVAR & "ResidenceName", sprAOPDetails_Sheet1.Cells(cnt2, 3).Text)
                        End If
                        If sprAOPDetails_Sheet1.Cells(cnt2, 4).Text <> "" Then
                            textWriter.WriteElementString(STRVAR & "RoadOrStreet", sprAOPDetails_Sheet1.Cells(cnt2, 4).Text)
                        End If
                        textWriter.WriteElementString(STRVAR & "LocalityOrArea", sprAOPDetails_Sheet1.Cells(cnt2, 5).Text)
                        textWriter.WriteElementString(STRVAR & "CityOrTownOrDistrict", sprAOPDetails_Sheet1.Cells(cnt2, 6).Text)
                        textWriter.WriteElementString(STRVAR & "StateCode", EncodeState(sprAOPDetails_Sheet1.Cells(cnt2, 7).Text))
                        ' Same hyphen split as for immovable rows, applied to column 8.
                        If sprAOPDetails_Sheet1.Cells(cnt2, 8).Text.Contains("-") Then
                            textWriter.WriteElementString(STRVAR & "CountryCode", Split(sprAOPDetails_Sheet1.Cells(cnt2, 8).Text, "-")(1))
                        End If
                        textWriter.WriteElementString(STRVAR & "PinCode", sprAOPDetails_Sheet1.Cells(cnt2, 9).Text)
                        textWriter.WriteEndElement()
                        textWriter.WriteElementString(STRVAR & "PanOfFirm", sprAOPDetails_Sheet1.Cells(cnt2, 1).Text)
                        textWriter.WriteElementString(STRVAR & "AssesseInvestment", Val(sprAOPDetails_Sheet1.Cells(cnt2, 10).Value))
                        textWriter.WriteEndElement()
                    Next
                    ' The liability is written last, from the same text box that can trigger the
                    ' schedule above.
                    textWriter.WriteElementString(STRVAR & "LiabilityInRelatAssets", Val(txtScheduleAL.Text))
                    textWriter.WriteEndElement()
                End If

            Case Else

                ' In the older layout, ScheduleAL is always written, whatever the values are.
                ' Every amount comes from column 5 of fixed rows 2 to 15, rows 4 and 5 are not
                ' read, and the total is taken from row 14 rather than summed here.
                textWriter.WriteStartElement(STRVAR & "ScheduleAL")
                textWriter.WriteElementString(STRVAR & "ImmovableAssetLand", Val(sprSchAL_Sheet1.Cells(2, 5).Value))
                textWriter.WriteElementString(STRVAR & "ImmovableAssetBuilding", Val(sprSchAL_Sheet1.Cells(3, 5).Value))
                textWriter.WriteStartElement(STRVAR & "MovableAsset")
                textWriter.WriteElementString(STRVAR & "DepositsInBank", Val(sprSchAL_Sheet1.Cells(6, 5).Value))
                textWriter.WriteElementString(STRVAR & "SharesAndSecurities", Val(sprSchAL_Sheet1.Cells(7, 5).Value))
                textWriter.WriteElementString(STRVAR & "InsurancePolicies", Val(sprSchAL_Sheet1.Cells(8, 5).Value))
                textWriter.WriteElementString(STRVAR & "LoansAndAdvancesGiven", Val(sprSchAL_Sheet1.Cells(9, 5).Value))
                textWriter.WriteElementString(STRVAR & "CashInHand", Val(sprSchAL_Sheet1.Cells(10, 5).Value))
                textWriter.WriteElementString(STRVAR & "JewelleryBullionEtc", Val(sprSchAL_Sheet1.Cells(11, 5).Value))
                textWriter.WriteElementString(STRVAR & "ArchCollDrawPaintSulpArt", Val(sprSchAL_Sheet1.Cells(12, 5).Value))
                textWriter.WriteElementString(STRVAR & "VehiclYachtsBoatsAircrafts", Val(sprSchAL_Sheet1.Cells(13, 5).Value))
                textWriter.WriteElementString(STRVAR & "TotalImmovablMovablAssets", Val(sprSchAL_Sheet1.Cells(14, 5).Value))
                textWriter.WriteEndElement()
                ' The liability comes from row 15 and is written after MovableAsset closes, as a
                ' direct child of ScheduleAL.
                textWriter.WriteElementString(STRVAR & "LiabilityInRelatAssets", Val(sprSchAL_Sheet1.Cells(15, 5).Value))
                textWriter.WriteEndElement()

        End Select
    End Sub
End Class
