' Loads one assessee's capital-gain records for the selected assessment year from the database and
' spreads them over the Spread sheets of frmITR2: the short-term and long-term gain schedules, the
' exemption and deduction grids, the installment set-off grid and the deemed-gain cells.
' FillScheduleCG reads intAssesseeNo, strAY and cboResStatus from the form and fetches DataTables
' through Connect.GetTable. It sorts each capitalGain row into one of several accumulator buckets
' by its CGType, AssetType, TaxRate, IndexCastRate and stamp valuation. Each bucket's totals then
' go to fixed cells in column 4, and the row positions collected per bucket pick the matching
' CGInvestment rows for the exemption grids. btnLTCG8_Click and sprCGDeduct_Change are invoked
' directly once their sheets are filled, and any runtime error is reported, logged and ends the
' fill early.
Option Explicit On
Imports OpenQA.Selenium
Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports FarPoint.Win.Spread
Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    Private Sub FillScheduleCG()
        ' Any runtime error, including a failed implicit conversion of a database value, jumps to
        ' err_Renamed, which reports and logs it and then leaves the sub. Cells already written
        ' stay as they are, so a failure midway leaves the sheets partly filled.
        On Error GoTo err_Renamed
        Dim adapA1 As System.Data.DataTable = New DataTable
        Dim dblStcgApp As Double, dblSBDV As Double
        Dim strAssetType As String
        Dim strCGType As String
        Dim strTaxRate As String
        Dim dblSTCGDepreciable As Double = 0
        ' Each bucket declared below holds running totals summed over the capitalGain rows routed
        ' to it: sale consideration (StcgApp), stamp-duty valuation (SBDV), cost as purchase price
        ' or indexed cost (PP or IC), improvement (onEN), transfer expenses (onIM) and the
        ' TotalInvestment amount (TRExpneses). Most buckets also keep a comma-joined string of the
        ' 1-based positions of rows that had a positive investment.
        Dim strSTCG111A15assets As String = ""
        Dim dblStcgApp111adir15 As Double = 0
        Dim dblPP111adir15 As Double = 0
        Dim dblonEN111adir15 As Double = 0
        Dim dblonIM111adir15 As Double = 0

        Dim strSTCGAssets As String = ""

        Dim dblStcgApp111a As Double = 0
        Dim dblSBDV111a As Double = 0
        Dim dblIC111a As Double
        Dim dblonEN111a As Double = 0
        Dim dblonIM111a As Double = 0
        Dim dblTRExpneses111a As Double = 0

        ' Per-row amounts after scaling by the ownership share. Each is reset or reassigned on
        ' every pass before any bucket adds it.
        Dim dblDTAAStcgApp As Double
        Dim dblDTAAsbdv As Double
        Dim dblDTAApp As Double
        Dim dblDTAAic As Double
        Dim dblDTAAen As Double
        Dim dblDTAAim As Double
        Dim dblDTAAtrexpense As Double

        Dim dblStcgApp10112 As Double
        Dim dblSBDV10112 As Double = 0
        Dim dblPP10112 As Double = 0
        Dim dblonEN10112 As Double = 0
        Dim dblonIM10112 As Double = 0
        Dim dblTRExpneses10112 As Double = 0
        Dim strLTCG10Assets As String = ""
        Dim dblStcgApp10before As Double = 0
        Dim dblSBDV10before As Double = 0
        Dim dblIC10before As Double = 0
        Dim dblonEN10before As Double = 0
        Dim dblonIM10before As Double = 0
        Dim dblTRExpneses10before As Double = 0
        Dim strLTCG11Assets As String = ""
        Dim dblStcgApp11 As Double = 0
        Dim dblSBDV11 As Double = 0
        Dim dblPP11 As Double = 0
        Dim dblonEN11before As Double = 0
        Dim dblonIM11 As Double = 0
        Dim dblTRExpneses11 As Double = 0
        Dim dblStcgApp111Aremaining As Double = 0
        Dim dblSBDV111Aremaining As Double = 0
        Dim dblPP111Aremaining As Double = 0
        Dim dblonEN111Aremaining As Double = 0
        Dim dblonIM111Aremaining As Double = 0
        Dim dblTRExpneses111Aremaining As Double = 0
        Dim strTotal111ArateAssests As String = ""
        Dim strLTCGRemainingAssets As String = ""
        Dim dblStcgApp112Adir0reMaining As Double = 0
        Dim dblSBDV112Adir0reMaining As Double = 0
        Dim dblPP112Adir0reMaining As Double = 0
        Dim dblonEN112Adir0reMaining As Double = 0
        Dim dblonIM112Adir0reMaining As Double = 0
        Dim dblTRExpneses112Adir0reMaining As Double = 0

        Dim intRow As Integer
        Dim dblSec54EC As Double
        Dim dblSec54 As Double
        ' Used only in the resident path, where it replaces the cell at row 31 of the LTCG sheet.
        ' Its Text is overwritten with the capped amount before it is applied, so the Details
        ' caption does not appear there.
        Dim btnCG31 As New FarPoint.Win.Spread.CellType.ButtonCellType
        btnCG31.Text = "Details"
        strAssetType = ""
        strCGType = ""
        strTaxRate = 0

        ' Non-residents get their DTAA relief records copied into sprDeduct8, one grid row per
        ' CGDTAA record, starting at row 0.
        If cboResStatus.Text = "Non-Resident" Then
            strsql = "select * from CGDTAA where AssesseeNo='" & intAssesseeNo.ToString() & "' and AY='" & strAY & "'"
            dt1 = New DataTable
            dt1 = Connect.GetTable(strsql)
            intRow = 0
            If dt1.Rows.Count > 0 Then
                For intM = 0 To dt1.Rows.Count - 1
                    sprDeduct8_Sheet1.Cells(intRow, 0).Text = dt1.Rows(intM).Item("CountryName").ToString()
                    sprDeduct8_Sheet1.Cells(intRow, 1).Text = dt1.Rows(intM).Item("CountryCode").ToString()
                    sprDeduct8_Sheet1.Cells(intRow, 2).Text = dt1.Rows(intM).Item("DTAAArticle").ToString()
                    sprDeduct8_Sheet1.Cells(intRow, 3).Text = dt1.Rows(intM).Item("TRCObtained").ToString()
                    sprDeduct8_Sheet1.Cells(intRow, 4).Text = "B8"
                    ' Column 5 is added to rather than replaced, so any value already in that cell
                    ' is carried into the sum. Val of an empty cell gives 0.
                    sprDeduct8_Sheet1.Cells(intRow, 5).Value = Val(sprDeduct8_Sheet1.Cells(intRow, 5).Value) + Val(dt1.Rows(intM).Item("DTAAAmount").ToString())
                    intRow = intRow + 1
                Next
            End If
            ' Called with no sender or event arguments once the DTAA grid is filled. It is called
            ' again after the LTCG deduction grids near the end of this method.
            btnLTCG8_Click(Nothing, Nothing)
        End If

        ' Rows come back ordered by RowID. The loop index plus one is the position recorded in the
        ' asset lists, and those lists are later matched against CGInvestment.AssetNo.
        strsql = "select * from capitalGain where AssesseeNo='" & intAssesseeNo.ToString() & "' and AY='" & strAY & "' order by RowID"
        adapA1 = Connect.GetTable(strsql)

        If adapA1.Rows.Count > 0 Then
            For intRow = 0 To adapA1.Rows.Count - 1
                ' The share-based per-row values are cleared on each pass. dblDTAApp and dblDTAAic
                ' are not cleared here, but both branches below assign them.
                dblStcgApp = 0
                dblSBDV = 0
                dblDTAAStcgApp = 0
                dblDTAAen = 0
                dblDTAAsbdv = 0
                dblDTAAtrexpense = 0
                dblDTAAim = 0

                strAssetType = adapA1.Rows(intRow).Item("AssetType").ToString()
                ' ShareOfAsset and CapitalGainShares are converted from text implicitly rather
                ' than through Val, so an empty or non-numeric value raises an error and ends the
                ' method through the handler.
                dblStcgApp = adapA1.Rows(intRow).Item("ShareOfAsset").ToString()
                dblSBDV = adapA1.Rows(intRow).Item("CapitalGainShares").ToString()
                ' The rate is kept in a String holding Val's result, and the later comparison with
                ' 15 converts it back to a number.
                strTaxRate = Val(adapA1.Rows(intRow).Item("TaxRate").ToString())

                ' A positive share scales every amount by that share and rounds it: a share of 0.5
                ' on a sale price of 1,000,000 gives 500,000. A share of zero or below uses the
                ' full amounts.
                If dblStcgApp > 0 Then
                    dblDTAAStcgApp = Math.Round((Val(adapA1.Rows(intRow).Item("SalePrice").ToString()) * dblStcgApp))
                    dblDTAAsbdv = Val(Math.Round(Val(adapA1.Rows(intRow).Item("ValuationForStamp").ToString()) * dblStcgApp))
                    ' A scaled stamp value of exactly -1 is treated as zero.
                    If dblDTAAsbdv = -1 Then dblDTAAsbdv = 0
                    ' Only in the share branch is the stamp figure raised to at least the sale
                    ' figure. For example, sale 500,000 with stamp 450,000 gives a stamp figure of
                    ' 500,000.
                    If dblDTAAsbdv <= dblDTAAStcgApp Then dblDTAAsbdv = dblDTAAStcgApp
                    dblDTAApp = Val(Math.Round((Val(adapA1.Rows(intRow).Item("PurchasePrice").ToString()) * dblStcgApp)))
                    dblDTAAic = Val(Math.Round((Val(adapA1.Rows(intRow).Item("IndexCast").ToString()) * dblStcgApp)))
                    dblDTAAtrexpense = Val(Math.Round((Val(adapA1.Rows(intRow).Item("TransferExpences").ToString()) * dblStcgApp)))
                Else
                    dblDTAAStcgApp = Math.Round((Val((adapA1.Rows(intRow).Item("SalePrice").ToString()))))
                    dblDTAAsbdv = Math.Round(Val(adapA1.Rows(intRow).Item("ValuationForStamp").ToString()))
                    If dblDTAAsbdv = -1 Then dblDTAAsbdv = 0
                    dblDTAApp = Math.Round((Val((adapA1.Rows(intRow).Item("PurchasePrice").ToString()))))
                    dblDTAAic = Math.Round((Val(adapA1.Rows(intRow).Item("IndexCast").ToString())))
                    ' Unlike the other amounts, transfer expenses in the full-ownership branch are
                    ' not rounded.
                    dblDTAAtrexpense = Val((adapA1.Rows(intRow).Item("TransferExpences").ToString()))
                End If
                If dblStcgApp > 0 Then
                    dblDTAAen = Math.Round(Val((adapA1.Rows(intRow).Item("TotalImprovement").ToString())) * dblStcgApp)
                Else
                    dblDTAAen = Math.Round(Val((adapA1.Rows(intRow).Item("TotalImprovement").ToString())))
                End If
                If dblStcgApp > 0 Then
                    dblDTAAim = Math.Round(Val((adapA1.Rows(intRow).Item("TotalInvestment").ToString())) * dblStcgApp)
                Else
                    dblDTAAim = Math.Round(Val((adapA1.Rows(intRow).Item("TotalInvestment").ToString())))
                End If
                ' Rows without an AssetType are skipped entirely and add nothing to any bucket.
                If strAssetType <> "" Then
                    strCGType = Trim(adapA1.Rows(intRow).Item("CGType").ToString())

                    ' CGType "STCG" sends a row to the short-term buckets. Every other value,
                    ' including an empty one, goes through the long-term routing under Case Else.
                    Select Case strCGType
                        Case "STCG"
                            If (strAssetType = "Depreciable Asset") Then
                                If dblStcgApp > 0 Then
                                    dblSTCGDepreciable = dblSTCGDepreciable + Math.Round((dblSBDV))
                                Else
                                    dblSTCGDepreciable = dblSTCGDepreciable + Math.Round((dblSBDV))
                                End If
                            Else
                                ' Listed equity-type assets and manual 111A entries reach the 15
                                ' percent bucket only when TaxRate is 15. This bucket keeps no
                                ' stamp value or investment total.
                                If (strAssetType = "Listed Securities/Units" Or strAssetType = "Listed Shares and Securities" Or strAssetType = "STCG111A@15 Manually" Or strAssetType = "STCG111A@15 (Specify)" Or strAssetType = "STCG111A @ 15% (Specify)" Or strAssetType = "Units of UTI or Equity Oriented Mutual Fund" Or strAssetType = "Units of Debts Oriented Mutual Fund") And strTaxRate = 15 Then
                                    dblStcgApp111adir15 = dblStcgApp111adir15 + dblDTAAStcgApp
                                    dblPP111adir15 = dblPP111adir15 + dblDTAApp
                                    dblonEN111adir15 = dblonEN111adir15 + dblDTAAen
                                    dblonIM111adir15 = dblonIM111adir15 + dblDTAAtrexpense
                                ElseIf (strAssetType = "Agricultural Land") OrElse (strAssetType = "Residential Property") OrElse (strAssetType = "Land") OrElse (strAssetType = "Plot") OrElse (strAssetType = "Shop") OrElse (strAssetType = "Building") Then
                                    ' For land and buildings, the first row seeds the sale and
                                    ' stamp totals. The test is dblStcgApp10112 = 0, so a first
                                    ' row with zero sale value leaves the next row on this seeding
                                    ' path as well.
                                    If dblStcgApp10112 = 0 Then
                                        dblStcgApp10112 = dblStcgApp10112 + dblDTAAStcgApp
                                        dblSBDV10112 = dblSBDV10112 + dblDTAAsbdv
                                    Else
                                        ' Later rows turn the running sale total into the higher
                                        ' of the two totals, then add the higher of the row's own
                                        ' sale and stamp values. Example: row 1 has sale 100 and
                                        ' stamp 120, giving totals of 100 and 120. Row 2 has sale
                                        ' 50 and stamp 40, so the sale total becomes max(100,120)
                                        ' = 120, plus 50 = 170, and the stamp total becomes 160.
                                        dblStcgApp10112 = If(dblStcgApp10112 > dblSBDV10112, dblStcgApp10112, dblSBDV10112)
                                        dblStcgApp10112 = dblStcgApp10112 + If(dblDTAAStcgApp > dblDTAAsbdv, dblDTAAStcgApp, dblDTAAsbdv)
                                        dblSBDV10112 = dblSBDV10112 + dblDTAAsbdv
                                    End If
                                    dblPP10112 = dblPP10112 + dblDTAApp
                                    dblonEN10112 = dblonEN10112 + dblDTAAen
                                    dblonIM10112 = dblonIM10112 + dblDTAAtrexpense
                                    dblTRExpneses10112 = dblTRExpneses10112 + dblDTAAim
                                    If dblDTAAim > 0 Then
                                        strSTCGAssets = Trim(strSTCGAssets.ToString()) & "," & (intRow + 1).ToString()
                                    End If
                                    Continue For
                                Else
                                    ' Every other short-term asset lands here, including listed
                                    ' types whose rate is not 15.
                                    dblStcgApp111Aremaining = dblStcgApp111Aremaining + dblDTAAStcgApp
                                    dblSBDV111Aremaining = dblSBDV111Aremaining + dblDTAAsbdv
                                    dblPP111Aremaining = dblPP111Aremaining + dblDTAApp
                                    dblonEN111Aremaining = dblonEN111Aremaining + dblDTAAen
                                    dblonIM111Aremaining = dblonIM111Aremaining + dblDTAAtrexpense
                                    dblTRExpneses111Aremaining = dblTRExpneses111Aremaining + dblDTAAim
                                    If dblDTAAim > 0 Then
                                        strTotal111ArateAssests = Trim(strTotal111ArateAssests.ToString()) & "," & (intRow + 1).ToString()
                                    End If
                                End If
                            End If
                        Case Else
                            ' boolpresent marks listed shares or units, including debt fund units,
                            ' that carry a non-zero stamp valuation. Such rows skip the indexation
                            ' path below and are later dropped without reaching any bucket.
                            Dim boolpresent As Boolean = False
                            If (strAssetType = "Listed Securities/Units" Or strAssetType = "Listed Shares and Securities" Or strAssetType = "Units of UTI or Equity Oriented Mutual Fund" Or strAssetType = "Units of Debts Oriented Mutual Fund") And Math.Round(Val(adapA1.Rows(intRow).Item("ValuationForStamp").ToString())) <> 0 Then
                                boolpresent = True
                            End If
                            ' A non-zero IndexCastRate sends the row down the indexed route. The
                            ' Continue For at the end of this branch keeps the row out of the
                            ' non-indexed routing.
                            If Val(adapA1.Rows(intRow).Item("IndexCastRate").ToString()) <> 0 And boolpresent = False Then

                                ' Property rows follow the same max-carry rule as the short-term
                                ' property bucket. Their positions go into strSTCG111A15assets,
                                ' which later selects the exemptions for sprDeduct1.
                                If (strAssetType = "Agricultural Land") OrElse (strAssetType = "Residential Property") OrElse (strAssetType = "Land") OrElse (strAssetType = "Plot") OrElse (strAssetType = "Shop") OrElse (strAssetType = "Building") Then
                                    If dblStcgApp111a = 0 Then
                                        dblStcgApp111a = dblStcgApp111a + dblDTAAStcgApp
                                        dblSBDV111a = dblSBDV111a + dblDTAAsbdv
                                    Else
                                        dblStcgApp111a = If(dblStcgApp111a > dblSBDV111a, dblStcgApp111a, dblSBDV111a)
                                        dblStcgApp111a = dblStcgApp111a + If(dblDTAAStcgApp > dblDTAAsbdv, dblDTAAStcgApp, dblDTAAsbdv)
                                        dblSBDV111a = dblSBDV111a + dblDTAAsbdv
                                    End If
                                    dblIC111a = dblIC111a + dblDTAAic
                                    dblonEN111a = dblonEN111a + dblDTAAen
                                    dblonIM111a = dblonIM111a + dblDTAAtrexpense
                                    dblTRExpneses111a = dblTRExpneses111a + dblDTAAim
                                    If dblDTAAim > 0 Then
                                        ' The list is built without a leading comma so it can sit
                                        ' directly inside the DataTable.Select "in" expression.
                                        If strSTCG111A15assets = "" Then
                                            strSTCG111A15assets = (intRow + 1).ToString()
                                        Else
                                            strSTCG111A15assets = Trim(strSTCG111A15assets.ToString()) & "," & (intRow + 1).ToString
                                        End If
                                    End If
                                Else
                                    ' Both TaxRate branches add the same fields to the same
                                    ' bucket, using indexed cost rather than purchase price.
                                    If Val(adapA1.Rows(intRow).Item("TaxRate").ToString()) = 20 Then
                                        dblStcgApp10before = dblStcgApp10before + dblDTAAStcgApp
                                        dblSBDV10before = dblSBDV10before + dblDTAAsbdv
                                        dblIC10before = dblIC10before + dblDTAAic
                                        dblonEN10before = dblonEN10before + dblDTAAen

                                        dblonIM10before = dblonIM10before + dblDTAAtrexpense
                                        dblTRExpneses10before = dblTRExpneses10before + dblDTAAim

                                        If dblDTAAim > 0 Then
                                            If strLTCG10Assets = "" Then
                                                strLTCG10Assets = (intRow + 1).ToString()
                                            Else
                                                strLTCG10Assets = Trim(strLTCG10Assets.ToString()) & "," & (intRow + 1).ToString
                                            End If
                                        End If
                                    Else
                                        dblStcgApp10before = dblStcgApp10before + dblDTAAStcgApp
                                        dblSBDV10before = dblSBDV10before + dblDTAAsbdv
                                        dblIC10before = dblIC10before + dblDTAAic
                                        dblonEN10before = dblonEN10before + dblDTAAen

                                        dblonIM10before = dblonIM10before + dblDTAAtrexpense
                                        dblTRExpneses10before = dblTRExpneses10before + dblDTAAim
                                        If dblDTAAim > 0 Then
                                            If strLTCG10Assets = "" Then
                                                strLTCG10Assets = (intRow + 1).ToString()
                                            Else
                                                strLTCG10Assets = Trim(strLTCG10Assets.ToString()) & "," & (intRow + 1).ToString
                                            End If
                                        End If
                                    End If

                                End If

                                Continue For
                            Else
                                ' Without indexation, manual 20 percent entries and slump sales at
                                ' rate 20 join the bucket used for indexed non-property rows. They
                                ' put purchase price into dblIC10before instead of indexed cost.
                                If strAssetType = "LTCG@20 Manually" Or strAssetType = "LTCG@20 (Specify)" Or strAssetType = "LTCG @ 20% (Specify)" Or (strAssetType = "Slump Sale" And Val(adapA1.Rows(intRow).Item("TaxRate").ToString()) = 20) Then
                                    dblStcgApp10before = dblStcgApp10before + dblDTAAStcgApp
                                    dblSBDV10before = dblSBDV10before + dblDTAAsbdv
                                    dblIC10before = dblIC10before + dblDTAApp
                                    dblonEN10before = dblonEN10before + dblDTAAen
                                    dblonIM10before = dblonIM10before + dblDTAAtrexpense
                                    dblTRExpneses10before = dblTRExpneses10before + dblDTAAim

                                    If dblDTAAim > 0 Then
                                        If strLTCG10Assets = "" Then
                                            strLTCG10Assets = (intRow + 1).ToString()
                                        Else
                                            strLTCG10Assets = Trim(strLTCG10Assets.ToString()) & "," & (intRow + 1).ToString
                                        End If
                                    End If
                                ElseIf strAssetType = "LTCG bonds or debenture(other than capital indexed bond issued by Government)" Then
                                    ' Non-indexed bonds and debentures fill their own bucket, with
                                    ' purchase price as cost.
                                    dblStcgApp11 = dblStcgApp11 + dblDTAAStcgApp
                                    dblSBDV11 = dblSBDV11 + dblDTAAsbdv
                                    dblPP11 = dblPP11 + dblDTAApp
                                    dblonEN11before = dblonEN11before + dblDTAAen
                                    dblonIM11 = dblonIM11 + dblDTAAtrexpense
                                    dblTRExpneses11 = dblTRExpneses11 + dblDTAAim
                                    If dblDTAAim > 0 Then
                                        If strLTCG11Assets = "" Then
                                            strLTCG11Assets = (intRow + 1).ToString()
                                        Else
                                            strLTCG11Assets = Trim(strLTCG11Assets.ToString()) & "," & (intRow + 1).ToString
                                        End If
                                    End If
                                ElseIf boolpresent = True Then
                                    ' Rows flagged by boolpresent end here and are not counted
                                    ' anywhere.
                                    Continue For
                                ElseIf ((strAssetType = "Listed Securities/Units" Or strAssetType = "Listed Shares and Securities" Or strAssetType = "Units of UTI or Equity Oriented Mutual Fund") And Math.Round(Val(adapA1.Rows(intRow).Item("ValuationForStamp").ToString())) = 0) Then
                                    dblStcgApp10before = dblStcgApp10before + dblDTAAStcgApp
                                    dblSBDV10before = dblSBDV10before + dblDTAAsbdv
                                    dblIC10before = dblIC10before + dblDTAApp
                                    dblonEN10before = dblonEN10before + dblDTAAen
                                    dblonIM10before = dblonIM10before + dblDTAAtrexpense
                                    dblTRExpneses10before = dblTRExpneses10before + dblDTAAim
                                    If dblDTAAim > 0 Then
                                        If strLTCG10Assets = "" Then
                                            strLTCG10Assets = (intRow + 1).ToString()
                                        Else
                                            strLTCG10Assets = Trim(strLTCG10Assets.ToString()) & "," & (intRow + 1).ToString
                                        End If
                                    End If
                                Else

                                    ' Everything else on the long-term side accumulates here,
                                    ' including property rows with zero IndexCastRate. The
                                    ' resident and non-resident paths write this bucket to
                                    ' different cell ranges.
                                    dblStcgApp112Adir0reMaining = dblStcgApp112Adir0reMaining + dblDTAAStcgApp
                                    dblSBDV112Adir0reMaining = dblSBDV112Adir0reMaining + dblDTAAsbdv
                                    dblPP112Adir0reMaining = dblPP112Adir0reMaining + dblDTAApp
                                    dblonEN112Adir0reMaining = dblonEN112Adir0reMaining + dblDTAAen
                                    dblonIM112Adir0reMaining = dblonIM112Adir0reMaining + dblDTAAtrexpense
                                    dblTRExpneses112Adir0reMaining = dblTRExpneses112Adir0reMaining + dblDTAAim
                                    If dblDTAAim > 0 Then
                                        If strLTCGRemainingAssets = "" Then
                                            strLTCGRemainingAssets = (intRow + 1).ToString()
                                        Else
                                            strLTCGRemainingAssets = Trim(strLTCGRemainingAssets.ToString()) & "," & (intRow + 1).ToString
                                        End If
                                    End If
                                End If

                            End If
                    End Select
                End If
            Next
        End If

        ' Short-term property totals go to rows 2 to 11 of column 4. Row 4 holds the higher of the
        ' sale and stamp totals, so 170 against 160 shows 170.
        sprSTCG_Sheet1.Cells(2, 4).Value = dblStcgApp10112
        sprSTCG_Sheet1.Cells(3, 4).Value = dblSBDV10112
        sprSTCG_Sheet1.Cells(4, 4).Value = IIf(dblStcgApp10112 > dblSBDV10112, dblStcgApp10112, dblSBDV10112)
        sprSTCG_Sheet1.Cells(6, 4).Value = dblPP10112
        sprSTCG_Sheet1.Cells(7, 4).Value = dblonEN10112
        sprSTCG_Sheet1.Cells(8, 4).Value = dblonIM10112
        sprSTCG_Sheet1.Cells(11, 4).Value = dblTRExpneses10112

        Dim adapA5 As DataTable = New DataTable
        ' Rows 13 to 18 take the 15 percent bucket under a fixed label, and rows 38 to 42 take the
        ' remaining short-term bucket. Rows 15 and 39 are not written here.
        sprSTCG_Sheet1.Cells(13, 4).Text = "111A (For Others)"
        sprSTCG_Sheet1.Cells(14, 4).Value = dblStcgApp111adir15
        sprSTCG_Sheet1.Cells(16, 4).Value = dblPP111adir15
        sprSTCG_Sheet1.Cells(17, 4).Value = dblonEN111adir15
        sprSTCG_Sheet1.Cells(18, 4).Value = dblonIM111adir15
        sprSTCG_Sheet1.Cells(38, 4).Value = dblStcgApp111Aremaining
        sprSTCG_Sheet1.Cells(40, 4).Value = dblPP111Aremaining
        sprSTCG_Sheet1.Cells(41, 4).Value = dblonEN111Aremaining
        sprSTCG_Sheet1.Cells(42, 4).Value = dblonIM111Aremaining


        '' Section --- LTCG ----------
        sprLTCG_Sheet1.Cells(2, 4).Value = dblStcgApp111a
        ' Together with row 2 just above, indexed property totals fill rows 2 to 8 of the LTCG
        ' sheet. Row 4 is again the larger of the sale and stamp totals, and row 6 holds the
        ' indexed cost.
        sprLTCG_Sheet1.Cells(3, 4).Value = dblSBDV111a
        sprLTCG_Sheet1.Cells(4, 4).Value = IIf(dblStcgApp111a > dblSBDV111a, dblStcgApp111a, dblSBDV111a)
        sprLTCG_Sheet1.Cells(6, 4).Value = dblIC111a
        sprLTCG_Sheet1.Cells(7, 4).Value = dblonEN111a
        sprLTCG_Sheet1.Cells(8, 4).Value = dblonIM111a

        ' The investment total goes into cell (0, 1), but the loop below overwrites that cell with
        ' the first matching exemption amount whenever any CGInvestment row matches.
        If dblTRExpneses111a > 0 Then
            sprDeduct1_Sheet1.Cells(0, 1).Text = CStr(dblTRExpneses111a)
        End If
        ' CGInvestment is loaded once here and reused for every exemption grid below and for
        ' sprCGDeduct.
        strsql = "select * from CGInvestment where AssesseeNo='" & intAssesseeNo.ToString() & "' and AY='" & strAY & "'"
        adapA5 = Connect.GetTable(strsql)

        Dim DrRes1() As DataRow
        ' A positive investment total means at least one row had a positive investment and was
        ' recorded, so the filter never receives an empty list.
        If dblTRExpneses111a > 0 Then
            intRow = 0
            DrRes1 = adapA5.Select("AssetNo in (" & strSTCG111A15assets & ")")

            For Each DR1 As DataRow In DrRes1
                ' sprDeduct1 grows one row at a time when matches outnumber its rows. The
                ' sprDeduct31 loop below has no such growth step.
                If intRow >= sprDeduct1_Sheet1.RowCount Then
                    sprDeduct1_Sheet1.RowCount = sprDeduct1_Sheet1.RowCount + 1
                End If
                sprDeduct1_Sheet1.Cells(intRow, 0).Text = DR1("Section").ToString()
                sprDeduct1_Sheet1.Cells(intRow, 1).Text = DR1("ExemptAmount").ToString()
                intRow = intRow + 1
            Next
            SetTotalDeduction(sprDeduct1_Sheet1, 11, 4)
        End If
        '--- FillLTCG----------
        sprLTCG_Sheet1.Cells(14, 4).Value = dblStcgApp11
        sprLTCG_Sheet1.Cells(16, 4).Value = dblPP11
        sprLTCG_Sheet1.Cells(17, 4).Value = dblonEN11before
        sprLTCG_Sheet1.Cells(18, 4).Value = dblonIM11
        dblSec54 = 0
        dblSec54EC = 0
        intRow = 0
        ' Exemptions for bond rows are summed by section: 54EC on its own, and every other section
        ' under the single label 54F. This gives sprDeduct2 at most two rows starting at row 0.
        If dblTRExpneses11 > 0 Then
            DrRes1 = adapA5.Select("AssetNo in (" & strLTCG11Assets & ")")

            For Each DR1 As DataRow In DrRes1
                If DR1("Section").ToString() = "54EC" Then
                    dblSec54EC = dblSec54EC + Val(DR1("ExemptAmount").ToString())
                Else
                    dblSec54 = dblSec54 + Val(DR1("ExemptAmount").ToString())
                End If
            Next
        End If
        ' If both sums are zero, no row is written, but SetTotalDeduction still runs.
        If dblSec54EC > 0 Then
            sprDeduct2_Sheet1.Cells(intRow, 0).Text = "54EC"
            sprDeduct2_Sheet1.Cells(intRow, 1).Text = CStr(dblSec54EC)
            intRow = intRow + 1
        End If
        If dblSec54 > 0 Then
            sprDeduct2_Sheet1.Cells(intRow, 0).Text = "54F"
            sprDeduct2_Sheet1.Cells(intRow, 1).Text = CStr(dblSec54)
            intRow = intRow + 1
        End If
        SetTotalDeduction(sprDeduct2_Sheet1, 21, 4)
        ' Rows 57 to 61 take the 20 percent and indexed bucket. Row 59 holds whatever cost each
        ' route added, indexed cost or purchase price.
        sprLTCG_Sheet1.Cells(57, 4).Value = dblStcgApp10before
        sprLTCG_Sheet1.Cells(59, 4).Value = dblIC10before
        sprLTCG_Sheet1.Cells(60, 4).Value = dblonEN10before
        sprLTCG_Sheet1.Cells(61, 4).Value = dblonIM10before
        dblSec54 = 0
        dblSec54EC = 0
        intRow = 0
        ' The same 54EC/54F split as above is applied to the rows recorded in strLTCG10Assets and
        ' written into sprDeduct6.
        If dblTRExpneses10before > 0 Then
            DrRes1 = adapA5.Select("AssetNo in (" & strLTCG10Assets & ")")

            For Each DR1 As DataRow In DrRes1
                If IIf(IsDBNull(DR1("Section").ToString()), "", DR1("Section").ToString()) = "54EC" Then
                    ' ExemptAmount text is added to the Double by implicit conversion rather than
                    ' Val, so an empty value here raises an error and goes to the handler.
                    dblSec54EC = dblSec54EC + IIf(IsDBNull(DR1("ExemptAmount").ToString()), 0, DR1("ExemptAmount").ToString())
                Else
                    dblSec54 = dblSec54 + IIf(IsDBNull(DR1("ExemptAmount").ToString()), 0, DR1("ExemptAmount").ToString())
                End If
            Next
        End If
        If dblSec54EC > 0 Then
            sprDeduct6_Sheet1.Cells(intRow, 0).Text = "54EC"
            sprDeduct6_Sheet1.Cells(intRow, 1).Text = CStr(dblSec54EC)
            intRow = intRow + 1
        End If
        If dblSec54 > 0 Then
            sprDeduct6_Sheet1.Cells(intRow, 0).Text = "54F"
            sprDeduct6_Sheet1.Cells(intRow, 1).Text = CStr(dblSec54)
            intRow = intRow + 1
        End If
        SetTotalDeduction(sprDeduct6_Sheet1, 64, 4)
        ' Called again now that the LTCG sheet and its deduction grids are filled.
        btnLTCG8_Click(Nothing, Nothing)

        ' Non-residents get the remaining long-term bucket at rows 38 to 43 under an
        ' unlisted-securities label. Residents get it at rows 23 to 28, along with its exemption
        ' grid.
        If cboResStatus.Text = "Non-Resident" Then
            sprLTCG_Sheet1.Cells(38, 4).Value = "Unlisted securities as per sec 112(1)(c)"
            sprLTCG_Sheet1.Cells(39, 4).Value = dblStcgApp112Adir0reMaining
            sprLTCG_Sheet1.Cells(41, 4).Value = dblPP112Adir0reMaining
            sprLTCG_Sheet1.Cells(42, 4).Value = dblonEN112Adir0reMaining
            sprLTCG_Sheet1.Cells(43, 4).Value = dblonIM112Adir0reMaining
        Else
            sprLTCG_Sheet1.Cells(23, 4).Value = "Listed Securities or Units or Zero Coupon Bonds where proviso under section " &
                                                              "112(1) is applicable(taxable about 10% without"
            sprLTCG_Sheet1.Cells(24, 4).Value = dblStcgApp112Adir0reMaining
            sprLTCG_Sheet1.Cells(26, 4).Value = dblPP112Adir0reMaining
            sprLTCG_Sheet1.Cells(27, 4).Value = dblonEN112Adir0reMaining
            sprLTCG_Sheet1.Cells(28, 4).Value = dblonIM112Adir0reMaining
            If dblTRExpneses112Adir0reMaining > 0 Then
                intRow = 0
                ' As with sprDeduct1, a positive total guarantees the position list is not empty.
                DrRes1 = adapA5.Select("AssetNo in (" & strLTCGRemainingAssets & ")")

                For Each DR1 As DataRow In DrRes1
                    sprDeduct31_Sheet1.Cells(intRow, 0).Text = DR1("Section").ToString()
                    sprDeduct31_Sheet1.Cells(intRow, 1).Text = DR1("ExemptAmount").ToString()
                    intRow = intRow + 1
                Next
            End If
            SetTotalDeduction(sprDeduct31_Sheet1, 31, 4)
            ' When row 31 exceeds row 30, it is capped at row 30's amount and the cell becomes a
            ' button showing that figure. Example: row 30 holds 40,000 and row 31 holds 55,000, so
            ' row 31 becomes 40,000.
            If Val(sprLTCG_Sheet1.Cells(31, 4).Value) > Val(sprLTCG_Sheet1.Cells(30, 4).Value) Then
                btnCG31.Text = Val(sprLTCG_Sheet1.Cells(30, 4).Value)
                sprLTCG_Sheet1.Cells(31, 4).CellType = btnCG31
                sprLTCG_Sheet1.Cells(31, 4).Value = (Val(sprLTCG_Sheet1.Cells(30, 4).Value))
            End If
        End If
        ' Installments come back in InstallmentNo order. Each of the five gain fields is clamped
        ' at zero before use.
        strsql = "select * from CGInstallmentBreakup where AssesseeNo='" & intAssesseeNo.ToString() & "' and AY='" & strAY & "' order by InstallmentNo"
        adapA1 = New DataTable
        adapA1 = Connect.GetTable(strsql)
        Dim intcol As Int16 = 0
        If adapA1.Rows.Count > 0 Then
            intRow = 0
            For intRow = 0 To adapA1.Rows.Count - 1
                ' The first two installments are summed into column 1 on top of whatever that
                ' column already holds, so it must start empty or zero for a plain sum.
                If intRow = 0 Or intRow = 1 Then
                    intcol = 1
                    sprSetOffCY_Sheet1.Cells(0, intcol).Value = (Val(sprSetOffCY_Sheet1.Cells(0, intcol).Value)) + IIf(Val(adapA1.Rows(intRow).Item("STCG10").ToString()) < 0, 0, Val(adapA1.Rows(intRow).Item("STCG10").ToString()))
                    sprSetOffCY_Sheet1.Cells(1, intcol).Value = (Val(sprSetOffCY_Sheet1.Cells(1, intcol).Value)) + IIf(Val(adapA1.Rows(intRow).Item("STCG30").ToString()) < 0, 0, Val(adapA1.Rows(intRow).Item("STCG30").ToString()))
                    sprSetOffCY_Sheet1.Cells(2, intcol).Value = (Val(sprSetOffCY_Sheet1.Cells(2, intcol).Value)) + IIf(Val(adapA1.Rows(intRow).Item("STCG").ToString()) < 0, 0, Val(adapA1.Rows(intRow).Item("STCG").ToString()))
                    sprSetOffCY_Sheet1.Cells(3, intcol).Value = (Val(sprSetOffCY_Sheet1.Cells(3, intcol).Value)) + IIf(Val(adapA1.Rows(intRow).Item("LTCG10").ToString()) < 0, 0, Val(adapA1.Rows(intRow).Item("LTCG10").ToString()))
                    sprSetOffCY_Sheet1.Cells(4, intcol).Value = (Val(sprSetOffCY_Sheet1.Cells(4, intcol).Value)) + IIf(Val(adapA1.Rows(intRow).Item("LTCG20").ToString()) < 0, 0, Val(adapA1.Rows(intRow).Item("LTCG20").ToString()))
                Else
                    ' Each later installment takes the next column: the third goes to column 2,
                    ' the fourth to 3 and the fifth to 4. The loop stops at the sixth, so
                    ' installments beyond five are ignored.
                    intcol = intcol + 1
                    If intRow >= 5 Then
                        Exit For
                    End If
                    ' These columns are set through Text and overwritten, not added to.
                    sprSetOffCY_Sheet1.Cells(0, intcol).Text = IIf(Val(adapA1.Rows(intRow).Item("STCG10").ToString()) < 0, 0, Val(adapA1.Rows(intRow).Item("STCG10").ToString()))
                    sprSetOffCY_Sheet1.Cells(1, intcol).Text = IIf(Val(adapA1.Rows(intRow).Item("STCG30").ToString()) < 0, 0, Val(adapA1.Rows(intRow).Item("STCG30").ToString()))
                    sprSetOffCY_Sheet1.Cells(2, intcol).Text = IIf(Val(adapA1.Rows(intRow).Item("STCG").ToString()) < 0, 0, Val(adapA1.Rows(intRow).Item("STCG").ToString()))
                    sprSetOffCY_Sheet1.Cells(3, intcol).Text = IIf(Val(adapA1.Rows(intRow).Item("LTCG10").ToString()) < 0, 0, Val(adapA1.Rows(intRow).Item("LTCG10").ToString()))
                    sprSetOffCY_Sheet1.Cells(4, intcol).Text = IIf(Val(adapA1.Rows(intRow).Item("LTCG20").ToString()) < 0, 0, Val(adapA1.Rows(intRow).Item("LTCG20").ToString()))
                End If
            Next
        End If

        For intRow = 0 To adapA5.Rows.Count - 1
            ' The grid grows whenever the index reaches its last row, so one empty row always
            ' remains after the data.
            If intRow >= sprCGDeduct_Sheet1.RowCount - 1 Then
                sprCGDeduct_Sheet1.RowCount = sprCGDeduct_Sheet1.RowCount + 1
            End If
            sprCGDeduct_Sheet1.Cells(intRow, 0).Text = IIf(IsDBNull(adapA5.Rows(intRow).Item("Section").ToString()), "", adapA5.Rows(intRow).Item("Section").ToString())
            sprCGDeduct_Sheet1.Cells(intRow, 1).Text = IIf(IsDBNull(adapA5.Rows(intRow).Item("ExemptAmount").ToString()), "", adapA5.Rows(intRow).Item("ExemptAmount").ToString())
            ' Capital Gain Account Scheme deposits go in column 4 and all other investments in
            ' column 2. The investment date goes to column 3 either way.
            If adapA5.Rows(intRow).Item("GainInvestedIn").ToString() = "Capital Gain Account Scheme" Then
                sprCGDeduct_Sheet1.Cells(intRow, 4).Text = Val(adapA5.Rows(intRow).Item("InvestmentAmount").ToString())
            Else
                sprCGDeduct_Sheet1.Cells(intRow, 2).Text = Val(adapA5.Rows(intRow).Item("InvestmentAmount").ToString())
            End If
            sprCGDeduct_Sheet1.Cells(intRow, 3).Text = (IIf(IsDBNull(adapA5.Rows(intRow).Item("InvestmentDate").ToString()), "", adapA5.Rows(intRow).Item("InvestmentDate").ToString()))
        Next
        sprCGDeduct_Change(Nothing, Nothing)

        Dim adapA6 As DataTable = New DataTable
        Dim dblStcgApp204B As Double
        Dim dblSBDV204B As Double
        ' Deemed gains are summed by the side they were claimed from. ClaimedFrom values other
        ' than LTCG or STCG are ignored.
        strsql = "Select DeductionClaimed,ClaimedFrom,DeemedCapitalGain from CGDeemed where AssesseeNo=" & intAssesseeNo.ToString() & " and AY='" & strAY & "'"
        adapA6 = Connect.GetTable(strsql)
        dblStcgApp204B = 0
        dblSBDV204B = 0
        If adapA6.Rows.Count > 0 Then
            For intRow = 0 To adapA6.Rows.Count - 1
                If adapA6.Rows(intRow)("ClaimedFrom") = "LTCG" Then
                    dblSBDV204B = dblSBDV204B + adapA6.Rows(intRow)("DeemedCapitalGain").ToString()
                ElseIf adapA6.Rows(intRow)("ClaimedFrom") = "STCG" Then
                    dblStcgApp204B = dblStcgApp204B + adapA6.Rows(intRow)("DeemedCapitalGain").ToString()
                End If
            Next
        End If
        ' The long-term deemed total is written to both row 68 and row 69, and the short-term
        ' total to row 45 of the STCG sheet.
        sprLTCG_Sheet1.Cells(68, 4).Value = dblSBDV204B
        sprLTCG_Sheet1.Cells(69, 4).Value = dblSBDV204B
        sprSTCG_Sheet1.Cells(45, 4).Value = dblStcgApp204B
ExitHere:
        Exit Sub
err_Renamed:
        ' Reports and logs the error under a fixed tag, then resumes at ExitHere so the method
        ' returns normally to its caller.
        ClsError.ReportErrors()
        ClsError.LogError("ITeR - FillScheduleCG")
        Resume ExitHere
    End Sub

End Class
