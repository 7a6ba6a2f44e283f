' Fills the capital gains schedule grids of the return form for the current assessee and
' assessment year. Each capitalGain row is scaled by its ownership share and routed by CGType and
' AssetType into running totals for short-term, long-term, slump sale, bond and other buckets,
' while the 1-based positions of rows that carry a total investment are collected as comma lists.
' The totals go into fixed cells of the STCG and LTCG sheets, and the position lists select
' matching CGInvestment rows for the deduction grids. Deemed gains and installment breakups are
' then written, CalculateTotalCG recomputes the totals and the quarterly breakup is refilled.
Imports SelriLia.TPITRMod1
Imports SelriLia.ClsMain
Imports System.Data
Imports Word = Microsoft.Office.Interop.Word
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmITR616
    Inherits Form

#Region "ScheduleCapitalGain"

    ''' <summary>
    ''' Every query filters on intAssesseeNo and strAY, so both must be set before this runs;
    ''' results land only in the form's grid sheets.
    ''' </summary>
    Private Sub FillScheduleCG()
        ' Any runtime error jumps to ErrHandler, which reports and logs it and leaves the method,
        ' so cells written before the failure keep their new values.
        On Error GoTo ErrHandler

        ' Holds the capitalGain rows first and is later reused for the installment breakup query.
        Dim dtScdl As New DataTable
        Dim agbldexempt As Double = 0
        Dim stcg1 As Double = 0
        Dim assethead As String = ""
        Dim CG As String = ""
        Dim sprCGCP As Double = 0
        Dim sprCGIC As Double = 0
        Dim lng As Double = 0
        Dim salestamp As Double = 0
        Dim pp As Double = 0
        Dim ii As Double = 0
        Dim GCP As Double
        Dim te As Double = 0
        Dim CGST As Double = 0
        Dim cp1 As Double = 0
        Dim slumpstcg As Double = 0
        Dim slumpstcgpp As Double = 0
        Dim slumpltcg As Double = 0
        Dim slumpltcgpp As Double = 0
        Dim sprIndexRate As String = 0
        Dim ltcg20lng As Double
        Dim ltcg20stamp As Double = 0
        Dim ltcg20pp As Double = 0
        Dim ltcg20ii As Double = 0
        Dim ltcg20gcp As Double = 0
        Dim bldlng As Double
        Dim bldstamp As Double
        Dim bldtotinv As Double = 0
        Dim bldpp As Double = 0
        Dim bldgcp As Double = 0
        Dim bldii As Double = 0
        Dim bldcp As Double = 0
        Dim totAgbld As String = ""
        Dim totsale As Double
        Dim totsalestamp As Double
        Dim totii As Double = 0
        Dim totpp As Double = 0
        Dim totgcp As Double = 0
        Dim tottecp As Double = 0
        Dim totcg As Double = 0
        Dim totAg As String = ""
        Dim agbldlng As Double
        Dim agbldstamp As Double
        Dim agbldte As Double = 0
        Dim agbldpp As Double = 0
        Dim agbldgcp As Double = 0
        Dim agbldii As Double = 0
        Dim agbldcp As Double = 0
        Dim ltcgagbld As String = ""
        Dim ltcg10lng As Double
        Dim ltcg10stamp As Double
        Dim ltcg10pp As Double = 0
        Dim ltcg10ii As Double = 0
        Dim ltcg10gcp As Double = 0
        Dim ltcg10te As Double = 0
        Dim ltcg10totinv As Double = 0
        Dim ltcg10 As String = ""
        Dim ltcg30lng As Double
        Dim ltcg30stamp As Double
        Dim ltcg30pp As Double = 0
        Dim ltcg30ii As Double = 0
        Dim ltcg30gcp As Double = 0
        Dim ltcg30te As Double = 0
        Dim ltcg30cp As Double = 0
        Dim ltcg30s As String = ""
        Dim bondcp As Double = 0
        Dim bondte As Double = 0
        Dim bondgcp As Double = 0
        Dim bondpp As Double = 0
        Dim bondii As Double = 0
        Dim bondlng As Double
        Dim bondstamp As Double
        Dim bondlist As String = ""
        Dim i As Integer

        ' AY goes through EscapeSqlText so a quote inside it cannot end the SQL string literal
        ' early.
        strsql = "select * from capitalGain where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & EscapeSqlText(strAY) & "'"
        dtScdl = Connect.GetTable(strsql)
        ' With no rows every bucket stays at zero, and the cells below are still written with
        ' those zeros.
        If dtScdl.Rows.Count > 0 Then
            For i = 0 To dtScdl.Rows.Count - 1
                ' Per-row values are reset so a row never inherits amounts from the previous one;
                ' pp and ii need no reset because both branches below always assign them.
                sprCGCP = 0
                sprCGIC = 0
                lng = 0
                GCP = 0
                salestamp = 0
                te = 0
                cp1 = 0
                assethead = dtScdl.Rows(i).Item("AssetType")
                ' ShareOfAsset is the ownership fraction used to scale every amount of the row;
                ' CapitalGainShares is only used for depreciable assets.
                sprCGCP = dtScdl.Rows(i).Item("ShareOfAsset").ToString
                sprCGIC = dtScdl.Rows(i).Item("CapitalGainShares").ToString
                sprIndexRate = Val(dtScdl.Rows(i).Item("TaxRate").ToString)
                If sprCGCP > 0 Then
                    ' With a positive share, each amount is scaled and rounded, e.g. SalePrice
                    ' 1000000 with ShareOfAsset 0.5 gives lng 500000. A share of zero or less uses
                    ' the full unscaled amounts instead.
                    lng = Math.Round(Val(dtScdl.Rows(i).Item("SalePrice").ToString) * sprCGCP)
                    salestamp = Val(Math.Round(Val(dtScdl.Rows(i).Item("ValuationForStamp").ToString) * sprCGCP))
                    ' A stamp valuation of -1 is treated as no valuation.
                    If salestamp = -1 Then
                        salestamp = 0
                    End If
                    ' In the shared branch the stamp value is raised to at least the scaled sale
                    ' price, so a missing or lower stamp value becomes the sale price.
                    If salestamp <= lng Then
                        salestamp = lng
                    End If
                    pp = Val(Math.Round(Val(dtScdl.Rows(i).Item("PurchasePrice").ToString) * sprCGCP))
                    ii = Val(Math.Round(Val(dtScdl.Rows(i).Item("IndexCast").ToString) * sprCGCP))
                    te = Val(Math.Round(Val(dtScdl.Rows(i).Item("TransferExpences").ToString) * sprCGCP))
                Else
                    lng = Math.Round(Val(dtScdl.Rows(i).Item("SalePrice").ToString))
                    salestamp = Math.Round(Val(dtScdl.Rows(i).Item("ValuationForStamp").ToString))
                    If salestamp = -1 Then
                        salestamp = 0
                    End If
                    pp = Math.Round(Val(dtScdl.Rows(i).Item("PurchasePrice").ToString))
                    ii = Math.Round(Val(dtScdl.Rows(i).Item("IndexCast").ToString))
                    te = Val(dtScdl.Rows(i).Item("TransferExpences").ToString)
                End If
                If sprCGCP > 0 Then
                    GCP = Math.Round(Val(dtScdl.Rows(i).Item("TotalImprovement").ToString) * sprCGCP)
                Else
                    GCP = Math.Round(Val(dtScdl.Rows(i).Item("TotalImprovement").ToString))
                End If
                If sprCGCP > 0 Then
                    cp1 = Math.Round(Val(dtScdl.Rows(i).Item("TotalInvestment").ToString) * sprCGCP)
                Else
                    cp1 = Math.Round(Val(dtScdl.Rows(i).Item("TotalInvestment").ToString))
                End If
                ' Rows with an empty AssetType are skipped and add to no bucket.
                If assethead <> "" Then
                    CG = Trim(dtScdl.Rows(i).Item("CGType").ToString)
                    ' Only a trimmed CGType of exactly "STCG" takes the short-term path; every
                    ' other value, including blank, goes to Case Else.
                    Select Case CG
                        Case "STCG"
                            If assethead = "Depreciable Asset" Then
                                If sprCGCP > 0 Then
                                    ' Depreciable assets add their CapitalGainShares figure
                                    ' directly, rounded, rather than a sale-minus-cost build-up.
                                    stcg1 += Math.Round(sprCGIC)
                                Else
                                    stcg1 += Math.Round(sprCGIC)
                                End If
                            Else
                                ' Listed security and equity fund heads count here only when
                                ' TaxRate is 15; with any other rate they fall through to the
                                ' slump-sale check and then to the general other-assets totals.
                                If ((assethead = "Listed Securities/Units") Or (assethead = "Listed Shares and Securities") Or (assethead = "STCG111A@15 Manually") Or (assethead = "STCG111A@15 (Specify)") Or (assethead = "STCG111A @ 15% (Specify)") Or (assethead = "Units of UTI or Equity Oriented Mutual Fund") Or (assethead = "Units of Debts Oriented Mutual Fund")) And sprIndexRate = 15 Then
                                    ltcg20lng = ltcg20lng + lng
                                    ltcg20pp = ltcg20pp + pp
                                    ltcg20ii = ltcg20ii + GCP
                                    ltcg20gcp = ltcg20gcp + te
                                ElseIf assethead = "Slump Sale" Then
                                    slumpstcg = slumpstcg + lng
                                    slumpstcgpp = slumpstcgpp + pp
                                Else
                                    ' Land and building heads get their own totals, including the
                                    ' stamp valuation and total investment.
                                    If assethead = "Agricultural Land" Or assethead = "Residential Property" Or assethead = "Land" Or assethead = "Plot" Or assethead = "Shop" Or assethead = "Building" Then
                                        bldlng = bldlng + lng
                                        bldstamp = bldstamp + salestamp
                                        bldpp = bldpp + pp
                                        bldgcp = bldgcp + GCP
                                        bldii = bldii + te
                                        bldcp = bldcp + cp1
                                        ' Only rows with a total investment are recorded, as
                                        ' 1-based row positions; e.g. rows 1 and 3 give "1,3",
                                        ' later used as an AssetNo filter on CGInvestment.
                                        If cp1 > 0 Then
                                            If totAgbld = "" Then
                                                totAgbld = (i + 1).ToString
                                            Else
                                                totAgbld = Trim(totAgbld.ToString) & "," & (i + 1).ToString
                                            End If
                                        End If
                                    Else
                                        totsale = totsale + lng
                                        totsalestamp = totsalestamp + salestamp
                                        totpp = totpp + pp
                                        totgcp = totgcp + GCP
                                        tottecp = tottecp + te
                                        totcg = totcg + cp1
                                        If cp1 > 0 Then
                                            totAg = Trim(totAg.ToString) & "," & (i + 1).ToString
                                        End If
                                    End If
                                End If
                            End If
                        Case Else
                            ' Long-term rows with both an IndexCastRate and a TaxRate use the
                            ' indexed cost ii; property heads go to the ltcg10 totals and all
                            ' other heads to the ltcg30 totals.
                            If ((Val(dtScdl.Rows(i).Item("IndexCastRate").ToString)) <> 0) And Val(dtScdl.Rows(i).Item("TaxRate").ToString) <> 0 Then
                                If assethead = "Agricultural Land" Or assethead = "Residential Property" Or assethead = "Land" Or assethead = "Plot" Or assethead = "Shop" Or assethead = "Building" Then
                                    ltcg10lng = ltcg10lng + lng
                                    ltcg10stamp = ltcg10stamp + salestamp
                                    ltcg10ii = ltcg10ii + ii
                                    ltcg10gcp = ltcg10gcp + GCP
                                    ltcg10te = ltcg10te + te
                                    ltcg10totinv = ltcg10totinv + cp1
                                    If cp1 > 0 Then
                                        If ltcg10 = "" Then
                                            ltcg10 = (i + 1).ToString
                                        Else
                                            ltcg10 = Trim(ltcg10.ToString) & "," & (i + 1).ToString
                                        End If
                                    End If
                                Else
                                    ltcg30lng = ltcg30lng + lng
                                    ltcg30stamp = ltcg30stamp + salestamp
                                    ltcg30ii = ltcg30ii + ii
                                    ltcg30gcp = ltcg30gcp + GCP
                                    ltcg30te = ltcg30te + te
                                    ltcg30cp = ltcg30cp + cp1
                                    If cp1 > 0 Then
                                        If ltcg30s = "" Then
                                            ltcg30s = (i + 1).ToString
                                        Else
                                            ltcg30s = Trim(ltcg30s.ToString) & "," & (i + 1).ToString
                                        End If
                                    End If
                                End If
                            ElseIf assethead = "LTCG@20 Manually" Or assethead = "LTCG@20 (Specify)" Or assethead = "LTCG @ 20% (Specify)" Then
                                ' Manually entered heads add into the same ltcg30 totals, but add
                                ' the purchase price pp where the indexed branch adds ii.
                                ltcg30lng = ltcg30lng + lng
                                ltcg30stamp = ltcg30stamp + salestamp
                                ltcg30ii = ltcg30ii + pp
                                ltcg30gcp = ltcg30gcp + GCP
                                ltcg30te = ltcg30te + te
                                ltcg30cp = ltcg30cp + cp1
                                If cp1 > 0 Then
                                    If ltcg30s = "" Then
                                        ltcg30s = (i + 1).ToString
                                    Else
                                        ltcg30s = Trim(ltcg30s.ToString) & "," & (i + 1).ToString
                                    End If
                                End If
                            ElseIf assethead = "LTCG bonds or debenture(other than capital indexed bond issued by Government)" Then
                                bondlng = bondlng + lng
                                bondstamp = bondstamp + salestamp
                                bondpp = bondpp + pp
                                bondgcp = bondgcp + GCP
                                bondte = bondte + te
                                bondcp = bondcp + cp1
                                If cp1 > 0 Then
                                    If bondlist = "" Then
                                        bondlist = (i + 1).ToString
                                    Else
                                        bondlist = Trim(bondlist.ToString) & "," & (i + 1).ToString
                                    End If
                                End If
                            ElseIf ((assethead = "Listed Securities/Units") Or (assethead = "Listed Shares and Securities") Or (assethead = "Units of UTI or Equity Oriented Mutual Fund") Or (assethead = "Units of Debts Oriented Mutual Fund")) And Math.Round(Val(dtScdl.Rows(i).Item("ValuationForStamp").ToString)) <> 0 Then
                                ' Listed securities carrying a stamp valuation are not taken into the schedule
                            ElseIf ((assethead = "Listed Securities/Units") Or (assethead = "Listed Shares and Securities") Or (assethead = "Units of UTI or Equity Oriented Mutual Fund")) And Math.Round(Val(dtScdl.Rows(i).Item("ValuationForStamp").ToString)) = 0 Then
                                ltcg30lng = ltcg30lng + lng
                                ltcg30stamp = ltcg30stamp + salestamp
                                ltcg30ii = ltcg30ii + pp
                                ltcg30gcp = ltcg30gcp + GCP
                                ltcg30te = ltcg30te + te
                                ltcg30cp = ltcg30cp + cp1
                                If cp1 > 0 Then
                                    If ltcg30s = "" Then
                                        ltcg30s = (i + 1).ToString
                                    Else
                                        ltcg30s = Trim(ltcg30s.ToString) & "," & (i + 1).ToString
                                    End If
                                End If
                            ElseIf assethead = "Slump Sale" Then
                                slumpltcg = slumpltcg + lng
                                slumpltcgpp = slumpltcgpp + pp
                            Else
                                ' Any long-term head not matched above is gathered into the agbld
                                ' totals, including its total investment and row positions.
                                agbldlng = agbldlng + lng
                                agbldstamp = agbldstamp + salestamp
                                agbldpp = agbldpp + pp
                                agbldgcp = agbldgcp + GCP
                                agbldii = agbldii + te
                                agbldcp = agbldcp + cp1
                                If cp1 > 0 Then
                                    If ltcgagbld = "" Then
                                        ltcgagbld = (i + 1).ToString
                                    Else
                                        ltcgagbld = Trim(ltcgagbld.ToString) & "," & (i + 1).ToString
                                    End If
                                End If
                            End If
                    End Select
                End If
            Next
        End If
        Dim dtst As New DataTable
        sprSTCG_Sheet1.Cells(2, 4).Value = bldlng
        sprSTCG_Sheet1.Cells(3, 4).Value = bldstamp
        ' The larger of sale price and stamp valuation is shown, e.g. sale 500000 and stamp 600000
        ' show 600000.
        sprSTCG_Sheet1.Cells(4, 4).Value = IIf(bldlng > bldstamp, bldlng, bldstamp)
        sprSTCG_Sheet1.Cells(6, 4).Value = bldpp
        sprSTCG_Sheet1.Cells(7, 4).Value = bldgcp
        sprSTCG_Sheet1.Cells(8, 4).Value = bldii
        sprSTCG_Sheet1.Cells(11, 4).Value = bldcp
        ' Investment rows are only read when building rows carried a total investment, and the
        ' list is written only when ltcg10totinv is also positive.
        If bldcp > 0 Then

            strsql = "select * from CGInvestment where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & EscapeSqlText(strAY) & "' "
            dtst = Connect.GetTable(strsql)
            If ltcg10totinv > 0 Then
                i = 0
                ' For Each dr has no declared type, so the loop variable takes the DataRow type
                ' returned by Select.
                For Each dr In dtst.Select("AssetNo in (" & totAgbld & ")")
                    sprSTCG1_Sheet1.Cells(i, 0).Text = dr("Section").ToString
                    sprSTCG1_Sheet1.Cells(i, 1).Text = dr("ExemptAmount").ToString
                    i = i + 1
                Next
            End If
        End If
        ' Called after the investment rows are written, with 11, 4, the same coordinates where the
        ' building total investment was placed.
        TotalSTCGDetails(sprSTCG1_Sheet1, 11, 4)
        sprSTCG_Sheet1.Cells(14, 4).Value = slumpstcg
        sprSTCG_Sheet1.Cells(15, 4).Value = slumpstcgpp
        sprSTCG_Sheet1.Cells(17, 4).Text = "111A (For Others)"
        sprSTCG_Sheet1.Cells(18, 4).Value = ltcg20lng
        sprSTCG_Sheet1.Cells(20, 4).Value = ltcg20pp
        sprSTCG_Sheet1.Cells(21, 4).Value = ltcg20ii
        sprSTCG_Sheet1.Cells(22, 4).Value = ltcg20gcp
        sprSTCG_Sheet1.Cells(42, 4).Value = totsale
        sprSTCG_Sheet1.Cells(44, 4).Value = totpp
        sprSTCG_Sheet1.Cells(45, 4).Value = totgcp
        sprSTCG_Sheet1.Cells(46, 4).Value = tottecp
        sprSTCG_Sheet1.Cells(51, 4).Value = 0
        sprSTCG_Sheet1.Cells(50, 4).Value = stcg1

        sprLTCG_Sheet1.Cells(2, 4).Value = ltcg10lng
        sprLTCG_Sheet1.Cells(3, 4).Value = ltcg10stamp
        sprLTCG_Sheet1.Cells(4, 4).Value = IIf(ltcg10lng > ltcg10stamp, ltcg10lng, ltcg10stamp)
        sprLTCG_Sheet1.Cells(6, 4).Value = ltcg10ii
        sprLTCG_Sheet1.Cells(7, 4).Value = ltcg10gcp
        sprLTCG_Sheet1.Cells(8, 4).Value = ltcg10te

        If ltcg10totinv > 0 Then
            sprDeduct1_Sheet1.Cells(0, 1).Text = ltcg10totinv
        End If

        ' CGInvestment is fetched again unconditionally because dtst from here on also feeds the
        ' ltcg30, agbld and final deduction listings even when no building investment existed.
        strsql = "select * from CGInvestment where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & EscapeSqlText(strAY) & "'"
        dtst = Connect.GetTable(strsql)
        If ltcg10totinv > 0 Then
            i = 0
            For Each dr In dtst.Select("AssetNo in (" & ltcg10 & ")")
                ' The deduction grid grows by one row whenever the next write would pass its last
                ' row.
                If i >= sprDeduct1_Sheet1.RowCount Then sprDeduct1_Sheet1.RowCount += 1
                sprDeduct1_Sheet1.Cells(i, 0).Text = dr("Section").ToString
                sprDeduct1_Sheet1.Cells(i, 1).Text = dr("ExemptAmount").ToString
                i = i + 1
            Next
        End If
        TotalLTCGDetails(sprDeduct1_Sheet1, 11, 4)
        sprLTCG_Sheet1.Cells(14, 4).Value = slumpltcg
        sprLTCG_Sheet1.Cells(15, 4).Value = slumpltcgpp
        sprLTCG_Sheet1.Cells(20, 4).Value = bondlng
        sprLTCG_Sheet1.Cells(22, 4).Value = bondpp
        sprLTCG_Sheet1.Cells(23, 4).Value = bondgcp
        sprLTCG_Sheet1.Cells(24, 4).Value = bondte
        sprLTCG_Sheet1.Cells(55, 4).Value = ltcg30lng
        sprLTCG_Sheet1.Cells(57, 4).Value = ltcg30ii
        sprLTCG_Sheet1.Cells(58, 4).Value = ltcg30gcp
        sprLTCG_Sheet1.Cells(59, 4).Value = ltcg30te

        ' Exempt amounts for ltcg30 rows are grouped into a "54EC" total and a total of every
        ' other section, labelled "54F".
        Dim dbl54EC As Double = 0
        Dim dbl54F As Double = 0
        i = 0
        If ltcg30cp > 0 Then
            For Each dr In dtst.Select("AssetNo in (" & ltcg30s & ")")
                If IIf(IsDBNull(dr("Section").ToString), "", dr("Section").ToString) = "54EC" Then
                    dbl54EC += IIf(IsDBNull(dr("ExemptAmount").ToString), 0, dr("ExemptAmount").ToString)
                Else
                    dbl54F += IIf(IsDBNull(dr("ExemptAmount").ToString), 0, dr("ExemptAmount").ToString)
                End If
            Next
        End If
        ' Only non-zero totals get a row, written compactly from row 0; e.g. only a 54F amount
        ' puts 54F in row 0.
        If dbl54EC > 0 Then
            sprDeduct2_Sheet1.Cells(i, 0).Text = "54EC"
            sprDeduct2_Sheet1.Cells(i, 1).Text = dbl54EC
            i = i + 1
        End If
        If dbl54F > 0 Then
            sprDeduct2_Sheet1.Cells(i, 0).Text = "54F"
            sprDeduct2_Sheet1.Cells(i, 1).Text = dbl54F
            i = i + 1
        End If
        TotalLTCGDetails(sprDeduct2_Sheet1, 62, 4)

        agbldexempt = 0
        sprLTCG_Sheet1.Cells(30, 4).Value = agbldlng
        sprLTCG_Sheet1.Cells(32, 4).Value = agbldpp
        sprLTCG_Sheet1.Cells(33, 4).Value = agbldgcp
        sprLTCG_Sheet1.Cells(34, 4).Value = agbldii

        ' For other long-term assets only the summed exempt amount is shown, not the per-section
        ' rows.
        If agbldcp > 0 Then
            i = 0
            For Each dr In dtst.Select("AssetNo in (" & ltcgagbld & ")")
                agbldexempt += Val(dr("ExemptAmount").ToString)
            Next
        End If
        sprLTCG_Sheet1.Cells(37, 4).Value = agbldexempt
        sprLTCG_Sheet1.Cells(65, 4).Value = 0
        sprLTCG_Sheet1.Cells(68, 4).Value = 0

        Dim dtdeem As New DataTable
        ' Deemed gains are split by ClaimedFrom: LTCG rows are listed in the deduction grid, STCG
        ' rows are only summed.
        strsql = "Select DeductionClaimed,ClaimedFrom,DeemedCapitalGain from CGDeemed where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & EscapeSqlText(strAY) & "'"
        dtdeem = Connect.GetTable(strsql)
        Dim DeemedSTCG As Double = 0
        If dtdeem.Rows.Count > 0 Then
            For i = 0 To dtdeem.Rows.Count - 1
                If dtdeem.Rows(i).Item("ClaimedFrom") = "LTCG" Then
                    ' Each LTCG row is written at its own index in the result, so STCG rows
                    ' between them leave that grid row unwritten.
                    sprDeduct8_Sheet1.Cells(i, 0).Text = dtdeem.Rows(i).Item("DeductionClaimed").ToString
                    sprDeduct8_Sheet1.Cells(i, 1).Text = dtdeem.Rows(i).Item("DeemedCapitalGain").ToString
                ElseIf dtdeem.Rows(i).Item("ClaimedFrom") = "STCG" Then
                    DeemedSTCG += dtdeem.Rows(i).Item("DeemedCapitalGain").ToString
                End If
            Next
        End If
        sprSTCG_Sheet1.Cells(55, 4).Value = DeemedSTCG

        ' Runs after every schedule cell above is filled and before the installment grid is
        ' written.
        CalculateTotalCG()

        ' Installments are read in InstallmentNo order so each lands in its own column.
        strsql = "select * from CGInstallmentBreakup where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & EscapeSqlText(strAY) & "' order by InstallmentNo"
        dtScdl = New DataTable
        dtScdl = Connect.GetTable(strsql)
        Dim inst As Short = 0
        inst = 1
        If dtScdl.Rows.Count > 0 Then
            For i = 0 To dtScdl.Rows.Count - 1
                ' The first installment is added onto whatever column 1 already holds; later
                ' installments overwrite columns 2 to 5, and rows past the fifth are dropped, e.g.
                ' with seven rows the sixth stops the loop. Negative amounts are shown as zero.
                If i = 0 Then
                    inst = 1
                    sprSetOffCY_Sheet1.Cells(0, inst).Value = Val(sprSetOffCY_Sheet1.Cells(0, inst).Value) + IIf(Val(dtScdl.Rows(i).Item("STCG10").ToString) < 0, 0, Val(dtScdl.Rows(i).Item("STCG10").ToString))
                    sprSetOffCY_Sheet1.Cells(1, inst).Value = Val(sprSetOffCY_Sheet1.Cells(1, inst).Value) + IIf(Val(dtScdl.Rows(i).Item("STCG30").ToString) < 0, 0, Val(dtScdl.Rows(i).Item("STCG30").ToString))
                    sprSetOffCY_Sheet1.Cells(2, inst).Value = Val(sprSetOffCY_Sheet1.Cells(2, inst).Value) + IIf(Val(dtScdl.Rows(i).Item("STCG").ToString) < 0, 0, Val(dtScdl.Rows(i).Item("STCG").ToString))
                    sprSetOffCY_Sheet1.Cells(3, inst).Value = Val(sprSetOffCY_Sheet1.Cells(3, inst).Value) + IIf(Val(dtScdl.Rows(i).Item("LTCG10").ToString) < 0, 0, Val(dtScdl.Rows(i).Item("LTCG10").ToString))
                    sprSetOffCY_Sheet1.Cells(4, inst).Value = Val(sprSetOffCY_Sheet1.Cells(4, inst).Value) + IIf(Val(dtScdl.Rows(i).Item("LTCG20").ToString) < 0, 0, Val(dtScdl.Rows(i).Item("LTCG20").ToString))
                Else
                    inst = inst + 1
                    If inst > 5 Then Exit For
                    sprSetOffCY_Sheet1.Cells(0, inst).Text = IIf(Val(dtScdl.Rows(i).Item("STCG10").ToString) < 0, 0, Val(dtScdl.Rows(i).Item("STCG10").ToString))
                    sprSetOffCY_Sheet1.Cells(1, inst).Text = IIf(Val(dtScdl.Rows(i).Item("STCG30").ToString) < 0, 0, Val(dtScdl.Rows(i).Item("STCG30").ToString))
                    sprSetOffCY_Sheet1.Cells(2, inst).Text = IIf(Val(dtScdl.Rows(i).Item("STCG").ToString) < 0, 0, Val(dtScdl.Rows(i).Item("STCG").ToString))
                    sprSetOffCY_Sheet1.Cells(3, inst).Text = IIf(Val(dtScdl.Rows(i).Item("LTCG10").ToString) < 0, 0, Val(dtScdl.Rows(i).Item("LTCG10").ToString))
                    sprSetOffCY_Sheet1.Cells(4, inst).Text = IIf(Val(dtScdl.Rows(i).Item("LTCG20").ToString) < 0, 0, Val(dtScdl.Rows(i).Item("LTCG20").ToString))
                End If
            Next
        End If

        ' Lists every CGInvestment row for the assessee regardless of asset position; the check
        ' keeps one spare row below the last filled row.
        For i = 0 To dtst.Rows.Count - 1
            If i >= sprCGDeduct_Sheet1.RowCount - 1 Then sprCGDeduct_Sheet1.RowCount += 1
            sprCGDeduct_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(dtst.Rows(i).Item("Section").ToString), "", dtst.Rows(i).Item("Section").ToString)
            sprCGDeduct_Sheet1.Cells(i, 1).Text = IIf(IsDBNull(dtst.Rows(i).Item("ExemptAmount").ToString), "", dtst.Rows(i).Item("ExemptAmount").ToString)
            sprCGDeduct_Sheet1.Cells(i, 3).Text = IIf(IsDBNull(dtst.Rows(i).Item("InvestmentDate").ToString), "", dtst.Rows(i).Item("InvestmentDate").ToString)
        Next
        ' The change handler is invoked directly with no sender or event data so its logic runs on
        ' the freshly filled deduction rows.
        sprCGDeduct_Change(Nothing, Nothing)
        ' Called for each of the argument pairs 4,0 through 8,4.
        FillCGQuartlyBreakUp(4, 0)
        FillCGQuartlyBreakUp(5, 1)
        FillCGQuartlyBreakUp(6, 2)
        FillCGQuartlyBreakUp(7, 3)
        FillCGQuartlyBreakUp(8, 4)
' Both the normal end and the error path leave through this label.
ExitProc:
        Exit Sub
ErrHandler:
        ClsError.ReportErrors()
        ClsError.LogError("ITeR - FillScheduleCG")
        Resume ExitProc
    End Sub

    ''' <summary>
    ''' Doubles backslashes and single quotes so the value can sit inside a quoted SQL literal, e.g.
    ''' a'b\c becomes a''b\\c; backslashes are doubled first so the quote step's output is not
    ''' changed again.
    ''' </summary>
    Private Function EscapeSqlText(ByVal value As String) As String
        Return Replace(Replace(value, "\", "\\"), "'", "''")
    End Function

#End Region

End Class
