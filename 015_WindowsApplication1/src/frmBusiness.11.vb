' Builds the label for the net profit or loss line of a business income report and adds that
' label, with the amount, as a row through clsSTIncome.AddRow. The nature-of-business code is
' first turned into a description through the customize table. That description selects either
' trading-style wording (P&L account) or profession-style wording (Income & Expenditure account).
' Within each style, the assessee status, the sign of NetProfitLoss, the multi-business checkbox
' and BookOfAccount pick the exact phrase. Audited books get the audit section appended, and a
' zero amount adds no row.
Partial Public Class frmBusiness
    Inherits System.Windows.Forms.Form

    Private Sub ReportAddNetProfitLossRows(ByRef dtReport As DataTable, ByVal intIndex As Int16)
        Dim ProfitLoss, strNatureOfBusinessDesc As String

        ' Backslashes and single quotes in the code are each doubled before it goes into the
        ' quoted literal, so a code containing either character still forms a valid string in the
        ' query.
        BriteRexMain.StrSql = "SELECT Col2 FROM customize where Col1='" & Replace(Replace(NatureOfBusiness, "\", "\\"), "'", "''") & "'"
        strNatureOfBusinessDesc = Connect.GetSqlvalue(BriteRexMain.StrSql, Nothing)
        ' When the lookup returns an empty string, the raw code becomes the description, so a code
        ' that already equals one of the Case texts below still matches.
        If strNatureOfBusinessDesc = "" Then strNatureOfBusinessDesc = NatureOfBusiness

        ' Matching compares the whole description text exactly, including case, and only decides
        ' whether P&L or Income & Expenditure wording is used.
        Select Case strNatureOfBusinessDesc
            Case "Retail Trading", "Wholesale Trading", "Retail & Wholesale Trading", "Manufacturing", "Manufacturing cum Trading", "Broker", "Civil Construction (Contractor)", _
                    "Plying & Hiring of Goods Carriage", "Money Lending",
                    "Educational Institute,", "IT Services", "Trading in commodity derivatives(Not to be treated as speculative transation)", "Business"
                ' Any status ending in FIRM, compared after upper-casing, takes the partnership
                ' wording about interest and salary to partners.
                If UCase(BriteRexMain.strAssesseeStatus).EndsWith("FIRM") Then
                    If NetProfitLoss >= 0 Then
                        ' With the multi-business box checked, the profit is described as before
                        ' partner interest and salary; otherwise it is described as after it.
                        If (chkFirmMultiBuss.Checked) Then
                            ' Each leaf of this tree has the same shape: the value Not-Maintained
                            ' adds "estimated", and any other BookOfAccount value uses the plain
                            ' wording.
                            If BookOfAccount = "Not-Maintained" Then
                                ProfitLoss = "   Profit as per estimated P&L a/c before Interest and Salary to Partners"
                            Else
                                ProfitLoss = "   Profit as per P&L a/c before Interest and Salary to Partners"
                            End If
                        Else
                            If BookOfAccount = "Not-Maintained" Then
                                ProfitLoss = "   Profit as per estimated P&L a/c after Interest and Salary to Partners"
                            Else
                                ProfitLoss = "   Profit as per P&L a/c after Interest and Salary to Partners"
                            End If
                        End If
                    Else
                        If (chkFirmMultiBuss.Checked) Then
                            If BookOfAccount = "Not-Maintained" Then
                                ProfitLoss = "   Loss as per estimated P&L a/c before Interest and Salary to Partners"
                            Else
                                ProfitLoss = "   Loss as per P&L a/c before Interest and Salary to Partners"
                            End If
                        Else
                            If BookOfAccount = "Not-Maintained" Then
                                ProfitLoss = "   Loss as per estimated P&L a/c after Interest and Salary to Partners"
                            Else
                                ProfitLoss = "   Loss as per P&L a/c after Interest and Salary to Partners"
                            End If
                        End If
                    End If
                Else
                    ' For assessees that are not firms, a zero amount still takes the profit
                    ' wording, but the final check drops the row anyway.
                    If NetProfitLoss >= 0 Then
                        If BookOfAccount = "Not-Maintained" Then
                            ' The estimated-basis suffix appears only when LicenseUserId equals
                            ' this one fixed value; every other user gets the bare nature code.
                            If (BriteRexMain.LicenseUserId = "licensee@mail.example") Then
                                ' These labels embed the raw NatureOfBusiness code, not the
                                ' description looked up from customize.
                                ProfitLoss = "   Income from " & NatureOfBusiness & " on estimated basis"
                            Else
                                ProfitLoss = "   Income from " & NatureOfBusiness.ToString
                            End If
                        Else
                            ProfitLoss = "   Net Profit as per Profit & Loss a/c"
                        End If
                    Else
                        If BookOfAccount = "Not-Maintained" Then
                            ProfitLoss = "   Estimated Loss from " & NatureOfBusiness
                        Else
                            ProfitLoss = "   Net Loss as per Profit & Loss a/c"
                        End If
                    End If
                End If
            ' Professional and agency categories go through the same decision tree, using Income &
            ' Exp wording instead.
            Case "LIC Agent", "Agents of Govt. Bonds & Securities", "Speculation Business", "Chartered Accountant", _
                "Lawyer", "Tax Practitioner", "Doctor", "Pathologists", "Engineer", "Architect", "Accountant", "Actor", "Artist", _
                "Athlete", "Author", "Musician", "Playwright", "Sportman", "Singer", "Sculptor", "Profession"
                If UCase(BriteRexMain.strAssesseeStatus).EndsWith("FIRM") Then
                    If NetProfitLoss >= 0 Then
                        If (chkFirmMultiBuss.Checked) Then
                            If BookOfAccount = "Not-Maintained" Then
                                ProfitLoss = "   Income as per estimated Income & Exp a/c before Interest and Salary to Partners"
                            Else
                                ProfitLoss = "   Income as per Income & Exp a/c before Interest and Salary to Partners"
                            End If
                        Else
                            If BookOfAccount = "Not-Maintained" Then
                                ProfitLoss = "   Income as per estimated Income & Exp a/c after Interest and Salary to Partners"
                            Else
                                ProfitLoss = "   Income as per Income & Exp a/c after Interest and Salary to Partners"
                            End If
                        End If
                    Else
                        If (chkFirmMultiBuss.Checked) Then
                            If BookOfAccount = "Not-Maintained" Then
                                ProfitLoss = "   Loss as per estimated Income & Exp a/c before Interest and Salary to Partners"
                            Else
                                ProfitLoss = "   Loss as per Income & Exp a/c before Interest and Salary to Partners"
                            End If
                        Else
                            If BookOfAccount = "Not-Maintained" Then
                                ProfitLoss = "   Loss as per estimated Income & Exp a/c after Interest and Salary to Partners"
                            Else
                                ProfitLoss = "   Loss as per Income & Exp a/c after Interest and Salary to Partners"
                            End If
                        End If
                    End If
                Else
                    ' Example: a non-firm with NetProfitLoss of -5000 and Not-Maintained books
                    ' gets "Estimated Loss from profession of " followed by the code.
                    If NetProfitLoss >= 0 Then
                        If BookOfAccount = "Not-Maintained" Then
                            ProfitLoss = "   Income from profession of " & NatureOfBusiness
                        Else
                            ProfitLoss = "   Net Income as per Income & Expenditure a/c"
                        End If
                    Else
                        If BookOfAccount = "Not-Maintained" Then
                            ProfitLoss = "   Estimated Loss from profession of " & NatureOfBusiness
                        Else
                            ProfitLoss = "   Net Loss as per Income & Expenditure a/c"
                        End If
                    End If
                End If
        End Select

        ' Only the exact value Audited appends the section; Not-Maintained and any other value
        ' leave the label as chosen above.
        If BookOfAccount = "Audited" Then
            ProfitLoss = ProfitLoss & ", Audited u/s " & AuditSection
        End If

        ' The signed amount is passed as stored and the remaining AddRow columns are left empty.
        ' Example: a firm with maintained books, the box unchecked and NetProfitLoss of 0 gets the
        ' after-interest profit label, but no row is added.
        If NetProfitLoss <> 0 Then
            Call clsSTIncome.AddRow(ProfitLoss, "", NetProfitLoss, "", "", "", "", "")
        End If

    End Sub

End Class
