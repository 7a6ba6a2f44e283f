' Loads Schedule FA data from an XML document into the form's grid sheets, one sheet per kind of
' foreign asset or income record. ImportScheduleFA finds the ScheduleFA element through XmlDoc and
' nsmgr, and strips strVar from element names, so all three must be set before it is called. Each
' child element picks a target sheet by its name, and each grandchild element is then written to a
' fixed column of one row in that sheet. Option Strict Off lets the Integer row counts narrow into
' a Short and lets strings go into Value without casts. Every runtime error is swallowed rather
' than raised to the caller.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.Xml

Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

#Region "Schedule FA Import"
    ''' <summary>
    ''' Walks every child of the ScheduleFA element and dispatches on its name. The first four
    ''' record kinds append after the rows their sheet already uses. The remaining kinds write at
    ''' the row index set for the current child. Within a record, fields are matched by name, not by
    ''' position, so XML field order does not matter, and fields with no matching Case are ignored.
    ''' Text fields are copied as they are, amounts go through Val, dates are reformatted, and Y/N
    ''' flags become Yes/No.
    ''' </summary>
    Private Sub ImportScheduleFA()
        ' With Resume Next, any failing statement is skipped and the import carries on. A bad date
        ' in CDate leaves that one cell unchanged, and the rest of the row is still filled. A
        ' failed lookup leaves ndList at Nothing, which the check below catches.
        On Error Resume Next
        Dim ndList As XmlNode
        ' The "//" path returns the first ScheduleFA element at any depth. nsmgr resolves whatever
        ' prefix strVar supplies, and any later ScheduleFA elements are never read.
        ndList = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleFA", nsmgr)
        ' With no Schedule FA section in the document, nothing is imported and the sheets keep
        ' their current contents.
        If ndList Is Nothing Then
            Exit Sub
        End If
        If ndList.HasChildNodes Then
            Dim nd As XmlNode
            Dim RNum As String = ""
            ' Each direct child is one record, and its element name selects the sheet it is
            ' written to. Several children with the same name mean several records of that kind.
            For m2 As Integer = 0 To ndList.ChildNodes.Count - 1
                nd = ndList.ChildNodes.Item(m2)
                ' Because the Dim with an initializer sits inside the loop body, iRowIndex goes
                ' back to 0 for every child. No row position carries over from one record to the
                ' next.
                Dim iRowIndex As Short = 0
                If Not nd Is Nothing Then
                    ' Removing strVar wherever it appears in the qualified name leaves the bare
                    ' local name. That lets these Case labels match the element without its
                    ' prefix.
                    Select Case nd.Name.Replace(strVar, "")
                        ' Foreign bank account record, written to one row of sprSchITR2FAA_Sheet1
                        ' with columns 0 to 10.
                        Case "DetailsForiegnBank"
                            If nd.HasChildNodes Then
                                ' NonEmptyRowCount is used as the index of the next free row. For
                                ' example, if three rows already hold data, the count is 3 and
                                ' this record goes into row 3, below the existing ones.
                                iRowIndex = sprSchITR2FAA_Sheet1.NonEmptyRowCount
                                ' Keeps the index from going negative, so the cell writes below
                                ' always use a valid row number.
                                If iRowIndex < 0 Then iRowIndex = 0
                                ' When the next free row is past the sheet's last row, one row is
                                ' added. For example, with RowCount 3 and the index 3, RowCount
                                ' becomes 4 and row 3 exists. If the sheet already has spare empty
                                ' rows, no row is added and the first empty one is reused.
                                If iRowIndex >= sprSchITR2FAA_Sheet1.RowCount Then
                                    sprSchITR2FAA_Sheet1.RowCount = sprSchITR2FAA_Sheet1.RowCount + 1
                                End If
                                ' Each grandchild element is one field of the record. Its name
                                ' decides the column, so the column layout below must stay in step
                                ' with the sheet's column design.
                                For m3 As Integer = 0 To nd.ChildNodes.Count - 1
                                    Dim ndi As XmlNode = nd.ChildNodes.Item(m3)
                                    If Not ndi Is Nothing Then
                                        Select Case ndi.Name.Replace(strVar, "")

                                            Case "CountryName"
                                                sprSchITR2FAA_Sheet1.Cells(iRowIndex, 0).Text = ndi.InnerText
                                            Case "CountryCode"
                                                sprSchITR2FAA_Sheet1.Cells(iRowIndex, 1).Text = ndi.InnerText
                                            Case "Bankname"
                                                sprSchITR2FAA_Sheet1.Cells(iRowIndex, 2).Text = ndi.InnerText
                                            Case "AddressOfBank"
                                                sprSchITR2FAA_Sheet1.Cells(iRowIndex, 3).Text = ndi.InnerText
                                            Case "ZipCode"
                                                sprSchITR2FAA_Sheet1.Cells(iRowIndex, 4).Text = ndi.InnerText
                                            Case "ForeignAccountNumber"
                                                sprSchITR2FAA_Sheet1.Cells(iRowIndex, 5).Text = ndi.InnerText
                                            Case "OwnerStatus"
                                                ' OwnerStatus is stored through Value instead of
                                                ' Text, unlike the plain text columns around it.
                                                sprSchITR2FAA_Sheet1.Cells(iRowIndex, 6).Value = ndi.InnerText
                                            Case "AccOpenDate"
                                                ' CDate parses the XML date and Format rewrites it
                                                ' day first. For example, "2015-04-01" becomes
                                                ' "01/04/2015". The "/" in the pattern is replaced
                                                ' by the current culture's date separator. If the
                                                ' text cannot be parsed, the error is skipped and
                                                ' the cell keeps its old content.
                                                sprSchITR2FAA_Sheet1.Cells(iRowIndex, 7).Text = Format(CDate(ndi.InnerText), "dd/MM/yyyy")
                                            Case "PeakBalanceDuringYear"
                                                ' Val reads the leading number and stops at the
                                                ' first character it cannot use. For example,
                                                ' "2500.75" gives 2500.75, "1,200" gives 1, and an
                                                ' empty string gives 0.
                                                sprSchITR2FAA_Sheet1.Cells(iRowIndex, 8).Value = Val(ndi.InnerText)
                                            Case "ClosingBalance"
                                                sprSchITR2FAA_Sheet1.Cells(iRowIndex, 9).Value = Val(ndi.InnerText)
                                            Case "IntrstAccured"
                                                sprSchITR2FAA_Sheet1.Cells(iRowIndex, 10).Value = Val(ndi.InnerText)
                                        End Select
                                    End If
                                Next
                                iRowIndex = iRowIndex + 1
                            End If
                        ' Foreign custodial account record. It uses the same append logic as the
                        ' bank records, against sprSchITR2FA2_Sheet1 with columns 0 to 11.
                        Case "DtlsForeignCustodialAcc"
                            If nd.HasChildNodes Then
                                ' Same next-free-row rule as for the bank sheet. Each sheet's own
                                ' NonEmptyRowCount is used, so records of different kinds do not
                                ' shift one another.
                                iRowIndex = sprSchITR2FA2_Sheet1.NonEmptyRowCount
                                If iRowIndex < 0 Then iRowIndex = 0
                                If iRowIndex >= sprSchITR2FA2_Sheet1.RowCount Then
                                    sprSchITR2FA2_Sheet1.RowCount = sprSchITR2FA2_Sheet1.RowCount + 1
                                End If
                                For p3 As Integer = 0 To nd.ChildNodes.Count - 1
                                    Dim ndi As XmlNode = nd.ChildNodes.Item(p3)
                                    If Not ndi Is Nothing Then
                                        Select Case ndi.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprSchITR2FA2_Sheet1.Cells(iRowIndex, 0).Text = ndi.InnerText
                                            Case "CountryCode"
                                                sprSchITR2FA2_Sheet1.Cells(iRowIndex, 1).Text = ndi.InnerText
                                            Case "FinancialInstName"
                                                sprSchITR2FA2_Sheet1.Cells(iRowIndex, 2).Text = ndi.InnerText
                                            Case "FinancialInstAddress"
                                                sprSchITR2FA2_Sheet1.Cells(iRowIndex, 3).Text = ndi.InnerText
                                            Case "ZipCode"
                                                sprSchITR2FA2_Sheet1.Cells(iRowIndex, 4).Text = ndi.InnerText
                                            Case "AccountNumber"
                                                sprSchITR2FA2_Sheet1.Cells(iRowIndex, 5).Text = ndi.InnerText
                                            Case "Status"
                                                ' Here the status goes in as Text, whereas the bank
                                                ' sheet stores OwnerStatus through Value.
                                                sprSchITR2FA2_Sheet1.Cells(iRowIndex, 6).Text = ndi.InnerText
                                            Case "AccOpenDate"
                                                sprSchITR2FA2_Sheet1.Cells(iRowIndex, 7).Text = Format(CDate(ndi.InnerText), "dd/MM/yyyy")
                                            Case "PeakBalanceDuringPeriod"
                                                sprSchITR2FA2_Sheet1.Cells(iRowIndex, 8).Value = Val(ndi.InnerText)
                                            Case "ClosingBalance"
                                                sprSchITR2FA2_Sheet1.Cells(iRowIndex, 9).Value = Val(ndi.InnerText)
                                            Case "GrossAmtPaidCredited"
                                                ' Amounts go through Val, so a non-numeric amount
                                                ' becomes 0 instead of being skipped.
                                                sprSchITR2FA2_Sheet1.Cells(iRowIndex, 10).Value = Val(ndi.InnerText)
                                            Case "NatureOfAmount"
                                                ' The nature of the amount is stored as the raw
                                                ' string through Value, with no numeric conversion.
                                                sprSchITR2FA2_Sheet1.Cells(iRowIndex, 11).Value = ndi.InnerText
                                        End Select
                                    End If
                                Next
                                iRowIndex = iRowIndex + 1
                            End If
                        ' Foreign equity and debt interest record, appended to
                        ' sprSchITR2FA3_Sheet1 with columns 0 to 11 by the same next-free-row
                        ' rule.
                        Case "DtlsForeignEquityDebtInterest"
                            If nd.HasChildNodes Then
                                iRowIndex = sprSchITR2FA3_Sheet1.NonEmptyRowCount
                                If iRowIndex < 0 Then iRowIndex = 0
                                If iRowIndex >= sprSchITR2FA3_Sheet1.RowCount Then
                                    sprSchITR2FA3_Sheet1.RowCount = sprSchITR2FA3_Sheet1.RowCount + 1
                                End If
                                For p3 As Integer = 0 To nd.ChildNodes.Count - 1
                                    Dim ndi As XmlNode = nd.ChildNodes.Item(p3)
                                    If Not ndi Is Nothing Then
                                        Select Case ndi.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprSchITR2FA3_Sheet1.Cells(iRowIndex, 0).Text = ndi.InnerText
                                            Case "CountryCode"
                                                sprSchITR2FA3_Sheet1.Cells(iRowIndex, 1).Text = ndi.InnerText
                                            Case "NameOfEntity"
                                                sprSchITR2FA3_Sheet1.Cells(iRowIndex, 2).Text = ndi.InnerText
                                            Case "AddressOfEntity"
                                                sprSchITR2FA3_Sheet1.Cells(iRowIndex, 3).Text = ndi.InnerText
                                            Case "ZipCode"
                                                sprSchITR2FA3_Sheet1.Cells(iRowIndex, 4).Text = ndi.InnerText
                                            Case "NatureOfEntity"
                                                sprSchITR2FA3_Sheet1.Cells(iRowIndex, 5).Text = ndi.InnerText
                                            Case "InterestAcquiringDate"
                                                ' The acquisition date is reformatted day first,
                                                ' exactly like the account opening dates above.
                                                sprSchITR2FA3_Sheet1.Cells(iRowIndex, 6).Text = Format(CDate(ndi.InnerText), "dd/MM/yyyy")
                                            Case "InitialValOfInvstmnt"
                                                ' The initial investment value is copied as text
                                                ' without Val. Whatever characters the XML holds
                                                ' reach the cell unchanged.
                                                sprSchITR2FA3_Sheet1.Cells(iRowIndex, 7).Text = ndi.InnerText
                                            Case "PeakBalanceDuringPeriod"
                                                sprSchITR2FA3_Sheet1.Cells(iRowIndex, 8).Value = Val(ndi.InnerText)
                                            Case "ClosingBalance"
                                                sprSchITR2FA3_Sheet1.Cells(iRowIndex, 9).Value = Val(ndi.InnerText)
                                            Case "TotGrossAmtPaidCredited"
                                                sprSchITR2FA3_Sheet1.Cells(iRowIndex, 10).Value = Val(ndi.InnerText)
                                            Case "TotGrossProceeds"
                                                ' The total gross proceeds are stored as the raw
                                                ' string through Value, not converted with Val like
                                                ' the peak and closing balances.
                                                sprSchITR2FA3_Sheet1.Cells(iRowIndex, 11).Value = ndi.InnerText
                                        End Select
                                    End If
                                Next
                                iRowIndex = iRowIndex + 1
                            End If
                        ' Foreign cash value insurance record, appended to sprSchITR2FA4_Sheet1
                        ' with columns 0 to 7.
                        Case "DtlsForeignCashValueInsurance"
                            If nd.HasChildNodes Then
                                iRowIndex = sprSchITR2FA4_Sheet1.NonEmptyRowCount
                                If iRowIndex < 0 Then iRowIndex = 0
                                If iRowIndex >= sprSchITR2FA4_Sheet1.RowCount Then
                                    sprSchITR2FA4_Sheet1.RowCount = sprSchITR2FA4_Sheet1.RowCount + 1
                                End If
                                For p3 As Integer = 0 To nd.ChildNodes.Count - 1
                                    Dim ndi As XmlNode = nd.ChildNodes.Item(p3)
                                    If Not ndi Is Nothing Then
                                        Select Case ndi.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprSchITR2FA4_Sheet1.Cells(iRowIndex, 0).Text = ndi.InnerText
                                            Case "CountryCode"
                                                sprSchITR2FA4_Sheet1.Cells(iRowIndex, 1).Text = ndi.InnerText
                                            Case "FinancialInstName"
                                                sprSchITR2FA4_Sheet1.Cells(iRowIndex, 2).Text = ndi.InnerText
                                            Case "FinancialInstAddress"
                                                sprSchITR2FA4_Sheet1.Cells(iRowIndex, 3).Text = ndi.InnerText
                                            Case "ZipCode"
                                                sprSchITR2FA4_Sheet1.Cells(iRowIndex, 4).Text = ndi.InnerText
                                            Case "ContractDate"
                                                ' The contract date goes into column 5 in day-first
                                                ' form. An unparsable date leaves the cell as it
                                                ' was.
                                                sprSchITR2FA4_Sheet1.Cells(iRowIndex, 5).Text = Format(CDate(ndi.InnerText), "dd/MM/yyyy")
                                            Case "CashValOrSurrenderVal"
                                                ' Both money fields of this record are copied as
                                                ' text without Val, so no numeric conversion happens
                                                ' for this sheet.
                                                sprSchITR2FA4_Sheet1.Cells(iRowIndex, 6).Text = ndi.InnerText
                                            Case "TotGrossAmtPaidCredited"
                                                sprSchITR2FA4_Sheet1.Cells(iRowIndex, 7).Text = ndi.InnerText
                                        End Select
                                    End If
                                Next
                                iRowIndex = iRowIndex + 1
                            End If
                        ' Financial interest record, written to sprITR2SchFAB_Sheet1. This branch
                        ' and the four after it do not read NonEmptyRowCount, so the row used is
                        ' whatever iRowIndex holds at this point of the iteration.
                        Case "DetailsFinancialInterest"
                            If nd.HasChildNodes Then
                                ' Adds a row only when iRowIndex is at or past RowCount. For
                                ' example, when the sheet has no rows at all, RowCount goes from 0
                                ' to 1 so that row 0 exists.
                                If iRowIndex >= sprITR2SchFAB_Sheet1.RowCount Then
                                    sprITR2SchFAB_Sheet1.RowCount = sprITR2SchFAB_Sheet1.RowCount + 1
                                End If
                                For p3 As Integer = 0 To nd.ChildNodes.Count - 1
                                    Dim ndi As XmlNode = nd.ChildNodes.Item(p3)
                                    If Not ndi Is Nothing Then
                                        Select Case ndi.Name.Replace(strVar, "")

                                            Case "CountryName"
                                                sprITR2SchFAB_Sheet1.Cells(iRowIndex, 0).Text = ndi.InnerText
                                            Case "CountryCode"
                                                sprITR2SchFAB_Sheet1.Cells(iRowIndex, 1).Text = ndi.InnerText
                                            Case "ZipCode"
                                                ' ZipCode goes to the last column, 13, after the tax
                                                ' schedule fields, not next to the country columns.
                                                ' The sheet's column order differs from the XML
                                                ' field order.
                                                sprITR2SchFAB_Sheet1.Cells(iRowIndex, 13).Text = ndi.InnerText
                                            Case "NatureOfEntity"
                                                sprITR2SchFAB_Sheet1.Cells(iRowIndex, 2).Text = ndi.InnerText
                                            Case "NameOfEntity"
                                                sprITR2SchFAB_Sheet1.Cells(iRowIndex, 3).Text = ndi.InnerText
                                            Case "AddressOfEntity"
                                                sprITR2SchFAB_Sheet1.Cells(iRowIndex, 4).Text = ndi.InnerText
                                            Case "NatureOfInt"
                                                ' The nature of interest and the later schedule
                                                ' fields are stored through Value as raw strings.
                                                ' The investment and income amounts instead go
                                                ' through Val.
                                                sprITR2SchFAB_Sheet1.Cells(iRowIndex, 5).Value = ndi.InnerText
                                            Case "DateHeld"
                                                ' The date held is converted to day-first text in
                                                ' column 6, with the same parse rule as the other
                                                ' dates.
                                                sprITR2SchFAB_Sheet1.Cells(iRowIndex, 6).Text = Format(CDate(ndi.InnerText), "dd/MM/yyyy")
                                            Case "TotalInvestment"
                                                sprITR2SchFAB_Sheet1.Cells(iRowIndex, 7).Value = Val(ndi.InnerText)
                                            Case "IncFromInt"
                                                sprITR2SchFAB_Sheet1.Cells(iRowIndex, 8).Value = Val(ndi.InnerText)
                                            Case "NatureOfInc"
                                                sprITR2SchFAB_Sheet1.Cells(iRowIndex, 9).Value = ndi.InnerText
                                            Case "IncTaxAmt"
                                                sprITR2SchFAB_Sheet1.Cells(iRowIndex, 10).Value = Val(ndi.InnerText)
                                            Case "IncTaxSch"
                                                sprITR2SchFAB_Sheet1.Cells(iRowIndex, 11).Value = ndi.InnerText
                                            Case "IncTaxSchNo"
                                                sprITR2SchFAB_Sheet1.Cells(iRowIndex, 12).Text = ndi.InnerText
                                        End Select
                                    End If
                                Next
                                iRowIndex = iRowIndex + 1
                            End If
                        ' Immovable property record, written to sprITR2SchFAC_Sheet1. It uses the
                        ' same row check as the financial interest branch, and ZipCode again goes
                        ' in the last column, 11.
                        Case "DetailsImmovableProperty"
                            If nd.HasChildNodes Then
                                If iRowIndex >= sprITR2SchFAC_Sheet1.RowCount Then
                                    sprITR2SchFAC_Sheet1.RowCount = sprITR2SchFAC_Sheet1.RowCount + 1
                                End If
                                For p3 As Integer = 0 To nd.ChildNodes.Count - 1
                                    Dim ndi As XmlNode = nd.ChildNodes.Item(p3)
                                    If Not ndi Is Nothing Then
                                        Select Case ndi.Name.Replace(strVar, "")

                                            Case "CountryName"
                                                sprITR2SchFAC_Sheet1.Cells(iRowIndex, 0).Text = ndi.InnerText
                                            Case "CountryCode"
                                                sprITR2SchFAC_Sheet1.Cells(iRowIndex, 1).Text = ndi.InnerText
                                            Case "ZipCode"
                                                sprITR2SchFAC_Sheet1.Cells(iRowIndex, 11).Text = ndi.InnerText
                                            Case "AddressOfProperty"
                                                sprITR2SchFAC_Sheet1.Cells(iRowIndex, 2).Text = ndi.InnerText
                                            Case "Ownership"
                                                ' Ownership is stored through Value, matching the
                                                ' other list-like fields in these sheets.
                                                sprITR2SchFAC_Sheet1.Cells(iRowIndex, 3).Value = ndi.InnerText
                                            Case "DateOfAcq"
                                                sprITR2SchFAC_Sheet1.Cells(iRowIndex, 4).Text = Format(CDate(ndi.InnerText), "dd/MM/yyyy")
                                            Case "TotalInvestment"
                                                sprITR2SchFAC_Sheet1.Cells(iRowIndex, 5).Value = Val(ndi.InnerText)
                                            Case "IncDrvProperty"
                                                ' Income from the property goes through Val, so text
                                                ' such as "abc" is stored as 0.
                                                sprITR2SchFAC_Sheet1.Cells(iRowIndex, 6).Value = Val(ndi.InnerText)
                                            Case "NatureOfInc"
                                                sprITR2SchFAC_Sheet1.Cells(iRowIndex, 7).Text = ndi.InnerText
                                            Case "IncTaxAmt"
                                                sprITR2SchFAC_Sheet1.Cells(iRowIndex, 8).Value = Val(ndi.InnerText)
                                            Case "IncTaxSch"
                                                sprITR2SchFAC_Sheet1.Cells(iRowIndex, 9).Value = ndi.InnerText
                                            Case "IncTaxSchNo"
                                                sprITR2SchFAC_Sheet1.Cells(iRowIndex, 10).Text = ndi.InnerText
                                        End Select
                                    End If
                                Next
                                iRowIndex = iRowIndex + 1
                            End If
                        ' Other assets record, written to sprITR2SchFAD_Sheet1. The column layout
                        ' matches the immovable property sheet, with the asset nature in column 2
                        ' and ZipCode in column 11.
                        Case "DetailsOthAssets"
                            If nd.HasChildNodes Then
                                If iRowIndex >= sprITR2SchFAD_Sheet1.RowCount Then
                                    sprITR2SchFAD_Sheet1.RowCount = sprITR2SchFAD_Sheet1.RowCount + 1
                                End If
                                For p3 As Integer = 0 To nd.ChildNodes.Count - 1
                                    Dim ndi As XmlNode = nd.ChildNodes.Item(p3)
                                    If Not ndi Is Nothing Then
                                        Select Case ndi.Name.Replace(strVar, "")

                                            Case "CountryName"
                                                sprITR2SchFAD_Sheet1.Cells(iRowIndex, 0).Text = ndi.InnerText
                                            Case "CountryCode"
                                                sprITR2SchFAD_Sheet1.Cells(iRowIndex, 1).Text = ndi.InnerText
                                            Case "ZipCode"
                                                sprITR2SchFAD_Sheet1.Cells(iRowIndex, 11).Text = ndi.InnerText
                                            Case "NatureOfAsset"
                                                sprITR2SchFAD_Sheet1.Cells(iRowIndex, 2).Text = ndi.InnerText
                                            Case "Ownership"
                                                sprITR2SchFAD_Sheet1.Cells(iRowIndex, 3).Value = ndi.InnerText
                                            Case "DateOfAcq"
                                                sprITR2SchFAD_Sheet1.Cells(iRowIndex, 4).Text = Format(CDate(ndi.InnerText), "dd/MM/yyyy")
                                            Case "TotalInvestment"
                                                sprITR2SchFAD_Sheet1.Cells(iRowIndex, 5).Value = Val(ndi.InnerText)
                                            Case "IncDrvAsset"
                                                sprITR2SchFAD_Sheet1.Cells(iRowIndex, 6).Value = Val(ndi.InnerText)
                                            Case "NatureOfInc"
                                                sprITR2SchFAD_Sheet1.Cells(iRowIndex, 7).Text = ndi.InnerText
                                            Case "IncTaxAmt"
                                                sprITR2SchFAD_Sheet1.Cells(iRowIndex, 8).Value = Val(ndi.InnerText)
                                            Case "IncTaxSch"
                                                sprITR2SchFAD_Sheet1.Cells(iRowIndex, 9).Value = ndi.InnerText
                                            Case "IncTaxSchNo"
                                                sprITR2SchFAD_Sheet1.Cells(iRowIndex, 10).Text = ndi.InnerText
                                        End Select
                                    End If
                                Next
                                iRowIndex = iRowIndex + 1
                            End If
                        ' Record for accounts with signing authority, written to
                        ' sprITR2SchFAE_Sheet1. Institution name and address come first in columns
                        ' 0 and 1, and the country and zip fields sit at the end.
                        Case "DetailsOfAccntsHvngSigningAuth"
                            If nd.HasChildNodes Then
                                If iRowIndex >= sprITR2SchFAE_Sheet1.RowCount Then
                                    sprITR2SchFAE_Sheet1.RowCount = sprITR2SchFAE_Sheet1.RowCount + 1
                                End If
                                For p3 As Integer = 0 To nd.ChildNodes.Count - 1
                                    Dim ndi As XmlNode = nd.ChildNodes.Item(p3)
                                    If Not ndi Is Nothing Then
                                        Select Case ndi.Name.Replace(strVar, "")
                                            Case "NameOfInstitution"
                                                sprITR2SchFAE_Sheet1.Cells(iRowIndex, 0).Text = ndi.InnerText
                                            Case "AddressOfInstitution"
                                                sprITR2SchFAE_Sheet1.Cells(iRowIndex, 1).Text = ndi.InnerText
                                            Case "CountryName"
                                                ' Country name, country code and ZipCode fill
                                                ' columns 10, 11 and 12, after the income fields.
                                                sprITR2SchFAE_Sheet1.Cells(iRowIndex, 10).Text = ndi.InnerText
                                            Case "CountryCode"
                                                sprITR2SchFAE_Sheet1.Cells(iRowIndex, 11).Text = ndi.InnerText
                                            Case "ZipCode"
                                                sprITR2SchFAE_Sheet1.Cells(iRowIndex, 12).Text = ndi.InnerText
                                            Case "NameMentionedInAccnt"
                                                sprITR2SchFAE_Sheet1.Cells(iRowIndex, 2).Text = ndi.InnerText
                                            Case "InstitutionAccountNumber"
                                                sprITR2SchFAE_Sheet1.Cells(iRowIndex, 3).Text = ndi.InnerText
                                            Case "PeakBalanceOrInvestment"
                                                ' Only the peak balance is converted with Val. The
                                                ' accrued and offered amounts below are copied as
                                                ' text.
                                                sprITR2SchFAE_Sheet1.Cells(iRowIndex, 4).Value = Val(ndi.InnerText)
                                            Case "IncAccuredTaxFlag"
                                                ' Any flag value other than "Y", including an empty
                                                ' one, is shown as "No". The trust and other-sources
                                                ' sheets below handle this differently.
                                                If ndi.InnerText = "Y" Then
                                                    sprITR2SchFAE_Sheet1.Cells(iRowIndex, 5).Text = "Yes"
                                                Else
                                                    sprITR2SchFAE_Sheet1.Cells(iRowIndex, 5).Text = "No"
                                                End If
                                            Case "IncAccuredInAcc"
                                                sprITR2SchFAE_Sheet1.Cells(iRowIndex, 6).Text = ndi.InnerText
                                            Case "IncOfferedAmt"
                                                sprITR2SchFAE_Sheet1.Cells(iRowIndex, 7).Text = ndi.InnerText
                                            Case "IncOfferedSch"
                                                sprITR2SchFAE_Sheet1.Cells(iRowIndex, 8).Value = ndi.InnerText
                                            Case "IncOfferedSchNo"
                                                sprITR2SchFAE_Sheet1.Cells(iRowIndex, 9).Text = ndi.InnerText
                                        End Select
                                    End If
                                Next
                                iRowIndex = iRowIndex + 1
                            End If
                        ' Trust record, written to sprITR2SchFAF_Sheet1, which is the widest sheet
                        ' here with columns 0 to 16. ZipCode takes the last column.
                        Case "DetailsOfTrustOutIndiaTrustee"
                            If nd.HasChildNodes Then
                                If iRowIndex >= sprITR2SchFAF_Sheet1.RowCount Then
                                    sprITR2SchFAF_Sheet1.RowCount = sprITR2SchFAF_Sheet1.RowCount + 1
                                End If
                                For p3 As Integer = 0 To nd.ChildNodes.Count - 1
                                    Dim ndi As XmlNode = nd.ChildNodes.Item(p3)
                                    If Not ndi Is Nothing Then
                                        Select Case ndi.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprITR2SchFAF_Sheet1.Cells(iRowIndex, 0).Text = ndi.InnerText
                                            Case "CountryCode"
                                                sprITR2SchFAF_Sheet1.Cells(iRowIndex, 1).Text = ndi.InnerText
                                            Case "ZipCode"
                                                sprITR2SchFAF_Sheet1.Cells(iRowIndex, 16).Text = ndi.InnerText
                                            Case "NameOfTrust"
                                                sprITR2SchFAF_Sheet1.Cells(iRowIndex, 2).Text = ndi.InnerText
                                            Case "AddressOfTrust"
                                                sprITR2SchFAF_Sheet1.Cells(iRowIndex, 3).Text = ndi.InnerText
                                            Case "NameOfOtherTrustees"
                                                sprITR2SchFAF_Sheet1.Cells(iRowIndex, 4).Text = ndi.InnerText
                                            Case "AddressOfOtherTrustees"
                                                sprITR2SchFAF_Sheet1.Cells(iRowIndex, 5).Text = ndi.InnerText
                                            Case "NameOfSettlor"
                                                sprITR2SchFAF_Sheet1.Cells(iRowIndex, 6).Text = ndi.InnerText
                                            Case "AddressOfSettlor"
                                                sprITR2SchFAF_Sheet1.Cells(iRowIndex, 7).Text = ndi.InnerText
                                            Case "NameOfBeneficiaries"
                                                sprITR2SchFAF_Sheet1.Cells(iRowIndex, 8).Text = ndi.InnerText
                                            Case "AddressOfBeneficiaries"
                                                sprITR2SchFAF_Sheet1.Cells(iRowIndex, 9).Text = ndi.InnerText
                                            Case "DateHeld"
                                                ' The date held goes into column 10 in day-first
                                                ' form, the same way as the other date fields.
                                                sprITR2SchFAF_Sheet1.Cells(iRowIndex, 10).Text = Format(CDate(ndi.InnerText), "dd/MM/yyyy")
                                            Case "IncDrvTaxFlag"
                                                ' Only "Y" and "N" are mapped. Any other flag value
                                                ' leaves column 11 unchanged instead of writing
                                                ' "No".
                                                If ndi.InnerText = "Y" Then
                                                    sprITR2SchFAF_Sheet1.Cells(iRowIndex, 11).Text = "Yes"
                                                ElseIf ndi.InnerText = "N" Then
                                                    sprITR2SchFAF_Sheet1.Cells(iRowIndex, 11).Text = "No"
                                                End If
                                            Case "IncDrvFromTrust"
                                                ' The income derived and the offered amount are
                                                ' copied as text without Val, unlike the amount
                                                ' columns of the asset sheets.
                                                sprITR2SchFAF_Sheet1.Cells(iRowIndex, 12).Text = ndi.InnerText
                                            Case "IncOfferedAmt"
                                                sprITR2SchFAF_Sheet1.Cells(iRowIndex, 13).Text = ndi.InnerText
                                            Case "IncOfferedSch"
                                                sprITR2SchFAF_Sheet1.Cells(iRowIndex, 14).Value = ndi.InnerText
                                            Case "IncOfferedSchNo"
                                                sprITR2SchFAF_Sheet1.Cells(iRowIndex, 15).Text = ndi.InnerText
                                        End Select
                                    End If
                                Next
                                iRowIndex = iRowIndex + 1
                            End If
                        ' Record of other-source income earned outside India, written to
                        ' sprITR2SchFAG_Sheet1 with columns 0 to 10 and ZipCode in column 10.
                        Case "DetailsOfOthSourcesIncOutsideIndia"
                            If nd.HasChildNodes Then
                                If iRowIndex >= sprITR2SchFAG_Sheet1.RowCount Then
                                    sprITR2SchFAG_Sheet1.RowCount = sprITR2SchFAG_Sheet1.RowCount + 1
                                End If
                                For p3 As Integer = 0 To nd.ChildNodes.Count - 1
                                    Dim ndi As XmlNode = nd.ChildNodes.Item(p3)
                                    If Not ndi Is Nothing Then
                                        Select Case ndi.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprITR2SchFAG_Sheet1.Cells(iRowIndex, 0).Text = ndi.InnerText
                                            Case "CountryCode"
                                                sprITR2SchFAG_Sheet1.Cells(iRowIndex, 1).Text = ndi.InnerText
                                            Case "ZipCode"
                                                sprITR2SchFAG_Sheet1.Cells(iRowIndex, 10).Text = ndi.InnerText
                                            Case "NameOfPerson"
                                                sprITR2SchFAG_Sheet1.Cells(iRowIndex, 2).Text = ndi.InnerText
                                            Case "AddressOfPerson"
                                                sprITR2SchFAG_Sheet1.Cells(iRowIndex, 3).Text = ndi.InnerText
                                            Case "IncDerived"
                                                ' The derived income is stored as the raw XML text,
                                                ' so no numeric conversion happens for this column.
                                                sprITR2SchFAG_Sheet1.Cells(iRowIndex, 4).Text = ndi.InnerText
                                            Case "NatureOfInc"
                                                sprITR2SchFAG_Sheet1.Cells(iRowIndex, 5).Text = ndi.InnerText
                                            Case "IncDrvTaxFlag"
                                                ' As with the trust sheet, only "Y" and "N" change
                                                ' column 6, and any other value leaves it as it was.
                                                If ndi.InnerText = "Y" Then
                                                    sprITR2SchFAG_Sheet1.Cells(iRowIndex, 6).Text = "Yes"
                                                ElseIf ndi.InnerText = "N" Then
                                                    sprITR2SchFAG_Sheet1.Cells(iRowIndex, 6).Text = "No"
                                                End If
                                            Case "IncOfferedAmt"
                                                sprITR2SchFAG_Sheet1.Cells(iRowIndex, 7).Text = ndi.InnerText
                                            Case "IncOfferedSch"
                                                ' The offered schedule is stored through Value, and
                                                ' the schedule number goes in as Text, the same
                                                ' split as in the signing authority and trust
                                                ' sheets.
                                                sprITR2SchFAG_Sheet1.Cells(iRowIndex, 8).Value = ndi.InnerText
                                            Case "IncOfferedSchNo"
                                                sprITR2SchFAG_Sheet1.Cells(iRowIndex, 9).Text = ndi.InnerText
                                        End Select
                                    End If
                                Next
                                iRowIndex = iRowIndex + 1
                            End If
                    End Select
                End If
            Next
        End If
    End Sub
#End Region
End Class
