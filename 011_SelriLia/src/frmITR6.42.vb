' Fills the capital-gain grids of the ITR6 form from database tables for the assessee and
' assessment year held in intAssesseeNo and strAY. FillScheduleCG reads each capitalGain row and
' scales its amounts by the row's asset share. It sorts the row by CGType, asset type and rates
' into local running totals, and records the 1-based numbers of rows that carry investments. Those
' totals go into fixed cells of the STCG and LTCG sheets, and the row-number lists pick matching
' CGInvestment rows for the deduction sheets. Deemed gains and installment breakups come next,
' then CalculateTotalCG, the sprCGDeduct change handler and FillCGQuartlyBreakUp run in that
' order, with strsql reused as the query buffer throughout.
Partial Public Class frmITR6
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Any runtime error in the body jumps to FillScheduleCG_Error, including an implicit
	''' text-to-Double conversion that fails. Grids filled before the error keep their values, and
	''' every later step is skipped.
	''' </summary>
	Private Sub FillScheduleCG()
		On Error GoTo FillScheduleCG_Error

		Dim dt As New DataTable
		' Sum of rounded CapitalGainShares over short-term "Depreciable Asset" rows, written to
		' STCG cell (56,4).
		Dim lngSection50 As Double
		' The four 111A sums hold, in order, sale prices, purchase prices, improvements and
		' transfer expenses of qualifying rows, and go to STCG rows 18, 20, 21 and 22.
		Dim STCG111A, STCG111AIndHuf, AmountExemptedSTCG111A, TaxAt20AmountSTCG111A As Double

		Dim AssetType, CGType As String
		Dim Precentage, CapitalGainShares, SalePrice, ValuationForStamp, PurchasePrice, Improvement, IndexCast As Double
		Dim TransferExpences, Investment As Double
		Dim SalePriceSlumpSale, PurchasePriceSlumpSale As Double
		' Holds Val's Double as text, so the later comparison with 15 goes through a numeric
		' conversion.
		Dim TaxRate As String

		' By the code, these "Listed" totals collect short-term rows whose asset type is one of
		' the six land or building types.
		Dim SalePriceListed, ValuationForStampListed, PurchasePriceListed, ImprovementListed As Double
		Dim TransferExpencesListed, InvestmentListed As Double
		Dim strAssetTypeListed As String = ""

		' Short-term rows of any other asset type that did not take the 111A path.
		Dim SalePriceOtherProperty, ValuationForStampOtherProperty, PurchasePriceOtherProperty, ImprovementOtherProperty As Double
		Dim TransferExpencesOtherProperty, InvestmentOtherProperty As Double
		Dim strAssetTypeOtherProperty As String = ""

		' Non-STCG rows with a zero IndexCastRate or TaxRate that match none of the named special
		' types.
		Dim SalePriceSection112, ValuationForStampSection112, PurchasePriceSection112, ImprovementSection112 As Double
		Dim TransferExpenceSection112, InvestmentSection112 As Double
		Dim strAssetTypeSection112 As String = ""

		' Non-STCG rows with both rates nonzero and a land or building type; they feed LTCG rows 2
		' to 8 and sprDeduct1.
		Dim SalePriceProperty, ValuationForStampProperty, IndexCastProperty, ImprovementProperty As Double
		Dim TransferExpencesProperty, InvestmentProperty As Double
		Dim strAssetTypeProperty As String = ""

		' Non-STCG rows with both rates nonzero and a non-land type, plus the LTCG@20 manual types
		' and listed securities whose stored stamp valuation is zero.
		Dim SalePriceNotListed, ValuationForStampNotListed, IndexCastNotListed, ImprovementNotListed As Double
		Dim TransferExpencesNotListed, InvestmentNotListed As Double
		Dim strAssetTypeNotListed As String = ""

		' Reused as the row counter by several later loops, so each loop resets or reassigns it
		' first.
		Dim intRow As Integer

		strsql = "select * from capitalGain where AssesseeNo='" & intAssesseeNo.ToString() & "' and AY='" & strAY & "'"
		dt = Connect.GetTable(strsql)

		If dt.Rows.Count > 0 Then
			For Loopcnt As Integer = 0 To dt.Rows.Count - 1
				' PurchasePrice and IndexCast are not reset here because both branches below
				' always assign them.
				Precentage = 0 : CapitalGainShares = 0 : SalePrice = 0 : Improvement = 0
				ValuationForStamp = 0 : TransferExpences = 0 : Investment = 0
				AssetType = dt.Rows(Loopcnt).Item("AssetType")
				' Implicit conversion of the text to Double; a non-numeric value raises an error
				' instead of giving 0 as Val would.
				Precentage = dt.Rows(Loopcnt).Item("ShareOfAsset").ToString
				CapitalGainShares = dt.Rows(Loopcnt).Item("CapitalGainShares").ToString
				TaxRate = Val(dt.Rows(Loopcnt).Item("TaxRate").ToString)
				' The share is multiplied as stored, so half ownership is 0.5. Example: share 0.5
				' and sale price 1,000,001 give Math.Round(500000.5) = 500000, since Math.Round
				' rounds halves to even.
				If Precentage > 0 Then
					SalePrice = Math.Round(Val(dt.Rows(Loopcnt).Item("SalePrice").ToString) * Precentage)
					ValuationForStamp = Val(CDbl(Math.Round(Val(dt.Rows(Loopcnt).Item("ValuationForStamp").ToString) * Precentage)))
					' A stored -1 means no stamp valuation and becomes 0.
					If ValuationForStamp = -1 Then ValuationForStamp = 0
					' Only in the shared-ownership branch is the stamp value raised to at least
					' the sale price. Example: sale 500,000 and stamp 400,000 give a stamp value
					' of 500,000.
					If ValuationForStamp <= SalePrice Then ValuationForStamp = SalePrice 'added on 19/04/2011
					PurchasePrice = Val(CDbl(Math.Round(Val(dt.Rows(Loopcnt).Item("PurchasePrice").ToString) * Precentage)))
					IndexCast = Val(Math.Round(Val(dt.Rows(Loopcnt).Item("IndexCast").ToString) * Precentage))
					TransferExpences = Val(Math.Round(Val(dt.Rows(Loopcnt).Item("TransferExpences").ToString) * Precentage))
				Else
					' Share zero or less: amounts are taken whole, without the stamp-value floor.
					SalePrice = Math.Round(Val(dt.Rows(Loopcnt).Item("SalePrice").ToString))
					ValuationForStamp = Math.Round(Val(dt.Rows(Loopcnt).Item("ValuationForStamp").ToString))
					If ValuationForStamp = -1 Then ValuationForStamp = 0
					PurchasePrice = Math.Round(Val(dt.Rows(Loopcnt).Item("PurchasePrice").ToString))
					IndexCast = Math.Round(Val(dt.Rows(Loopcnt).Item("IndexCast").ToString))
					' Unlike the scaled branch, the transfer expense is not rounded here.
					TransferExpences = Val(dt.Rows(Loopcnt).Item("TransferExpences").ToString)
				End If
				If Precentage > 0 Then
					Improvement = Math.Round(Val(dt.Rows(Loopcnt).Item("TotalImprovement").ToString) * Precentage)
				Else
					Improvement = Math.Round(Val(dt.Rows(Loopcnt).Item("TotalImprovement").ToString))
				End If
				If Precentage > 0 Then
					Investment = Math.Round(Val(dt.Rows(Loopcnt).Item("TotalInvestment").ToString) * Precentage)
				Else
					Investment = Math.Round(Val(dt.Rows(Loopcnt).Item("TotalInvestment").ToString))
				End If
				' Rows with an empty AssetType are read but join no total.
				If AssetType <> "" Then 'case added for validating records anyway should be enter in capitalgain table.
					CGType = Trim(dt.Rows(Loopcnt).Item("CGType").ToString)
					' CGType is trimmed and compared exactly, so any other value, blank included,
					' goes to Case Else.
					Select Case CGType
						Case Is = "STCG"

							If AssetType = "Depreciable Asset" Then
								If Precentage > 0 Then
									lngSection50 = lngSection50 + Math.Round(CapitalGainShares)
								Else
									lngSection50 = lngSection50 + Math.Round(CapitalGainShares)
								End If
							ElseIf (AssetType = "Listed Securities/Units" Or AssetType = "Listed Shares and Securities" Or AssetType = "STCG111A@15 Manually" _
							Or AssetType = "STCG111A@15 (Specify)" Or AssetType = "STCG111A @ 15% (Specify)" Or AssetType = "Units of UTI or Equity Oriented Mutual Fund") And TaxRate = 15 Then
								' A listed type counts under 111A only at TaxRate 15. At another
								' rate it is not one of the six land types, so it falls into the
								' OtherProperty totals.
								STCG111A = STCG111A + SalePrice
								STCG111AIndHuf = STCG111AIndHuf + PurchasePrice
								AmountExemptedSTCG111A = AmountExemptedSTCG111A + Improvement
								TaxAt20AmountSTCG111A = TaxAt20AmountSTCG111A + TransferExpences
								Exit Select
							ElseIf AssetType <> "Agricultural Land" AndAlso AssetType <> "Residential Property" AndAlso AssetType <> "Land" AndAlso AssetType <> "Plot" AndAlso AssetType <> "Shop" AndAlso AssetType <> "Building" Then

								SalePriceOtherProperty = SalePriceOtherProperty + SalePrice
								ValuationForStampOtherProperty = ValuationForStampOtherProperty + ValuationForStamp
								PurchasePriceOtherProperty = PurchasePriceOtherProperty + PurchasePrice
								ImprovementOtherProperty = ImprovementOtherProperty + Improvement
								TransferExpencesOtherProperty = TransferExpencesOtherProperty + TransferExpences
								InvestmentOtherProperty = InvestmentOtherProperty + Investment
								If Investment > 0 Then
									strAssetTypeOtherProperty = Trim(strAssetTypeOtherProperty.ToString) & "," & (Loopcnt + 1).ToString
								End If
							Else
								SalePriceListed = SalePriceListed + SalePrice
								ValuationForStampListed = ValuationForStampListed + ValuationForStamp
								PurchasePriceListed = PurchasePriceListed + PurchasePrice
								ImprovementListed = ImprovementListed + Improvement
								TransferExpencesListed = TransferExpencesListed + TransferExpences
								InvestmentListed = InvestmentListed + Investment
								' Records the 1-based row position; rows 1 and 3 give "1,3", later
								' used as the filter "AssetNo in (1,3)" on CGInvestment.
								If Investment > 0 Then
									If strAssetTypeListed = "" Then
										strAssetTypeListed = (Loopcnt + 1).ToString
									Else
										strAssetTypeListed = Trim(strAssetTypeListed.ToString) & "," & (Loopcnt + 1).ToString
									End If
								End If
							End If
						Case Else
							' Val treats blank rates as 0, so a row takes this indexed path only
							' when both rates hold nonzero numbers.
							If Not (Val(dt.Rows(Loopcnt).Item("IndexCastRate").ToString) = 0) And Not (Val(dt.Rows(Loopcnt).Item("TaxRate").ToString) = 0) Then
								If AssetType <> "Agricultural Land" AndAlso AssetType <> "Residential Property" AndAlso AssetType <> "Land" AndAlso AssetType <> "Plot" AndAlso AssetType <> "Shop" AndAlso AssetType <> "Building" Then

									SalePriceNotListed = SalePriceNotListed + SalePrice
									ValuationForStampNotListed = ValuationForStampNotListed + ValuationForStamp
									IndexCastNotListed = IndexCastNotListed + IndexCast
									ImprovementNotListed = ImprovementNotListed + Improvement
									TransferExpencesNotListed = TransferExpencesNotListed + TransferExpences
									InvestmentNotListed = InvestmentNotListed + Investment
									If Investment > 0 Then
										If strAssetTypeNotListed = "" Then
											strAssetTypeNotListed = (Loopcnt + 1).ToString
										Else
											strAssetTypeNotListed = Trim(strAssetTypeNotListed.ToString) & "," & (Loopcnt + 1).ToString
										End If
									End If
								Else
									' Land and building rows with indexation go to the Property
									' totals.
									SalePriceProperty = SalePriceProperty + SalePrice
									ValuationForStampProperty = ValuationForStampProperty + ValuationForStamp
									IndexCastProperty = IndexCastProperty + IndexCast
									ImprovementProperty = ImprovementProperty + Improvement
									TransferExpencesProperty = TransferExpencesProperty + TransferExpences
									InvestmentProperty = InvestmentProperty + Investment
									If Investment > 0 Then
										If strAssetTypeProperty = "" Then
											strAssetTypeProperty = (Loopcnt + 1).ToString
										Else
											strAssetTypeProperty = Trim(strAssetTypeProperty.ToString) & "," & (Loopcnt + 1).ToString
										End If
									End If
								End If
							Else
								' At least one rate is zero, so the manual LTCG@20 types are
								' routed by name.
								If AssetType = "LTCG@20 Manually" Or AssetType = "LTCG@20 (Specify)" Or AssetType = "LTCG @ 20% (Specify)" Then

									SalePriceNotListed = SalePriceNotListed + SalePrice
									ValuationForStampNotListed = ValuationForStampNotListed + ValuationForStamp
									' With no indexation, the purchase price takes the place of
									' indexed cost.
									IndexCastNotListed = IndexCastNotListed + PurchasePrice
									ImprovementNotListed = ImprovementNotListed + Improvement
									TransferExpencesNotListed = TransferExpencesNotListed + TransferExpences
									InvestmentNotListed = InvestmentNotListed + Investment
									If Investment > 0 Then
										If strAssetTypeNotListed = "" Then
											strAssetTypeNotListed = (Loopcnt + 1).ToString
										Else
											strAssetTypeNotListed = Trim(strAssetTypeNotListed.ToString) & "," & (Loopcnt + 1).ToString
										End If
									End If
								ElseIf (AssetType = "Listed Securities/Units" Or AssetType = "Listed Shares and Securities" Or AssetType = "Units of UTI or Equity Oriented Mutual Fund") And Math.Round(Val(dt.Rows(Loopcnt).Item("ValuationForStamp").ToString)) <> 0 Then
									Exit Select

								ElseIf (AssetType = "Listed Securities/Units" Or AssetType = "Listed Shares and Securities" Or AssetType = "Units of UTI or Equity Oriented Mutual Fund") And Math.Round(Val(dt.Rows(Loopcnt).Item("ValuationForStamp").ToString)) = 0 Then
									SalePriceNotListed = SalePriceNotListed + SalePrice
									ValuationForStampNotListed = ValuationForStampNotListed + ValuationForStamp
									IndexCastNotListed = IndexCastNotListed + PurchasePrice
									ImprovementNotListed = ImprovementNotListed + Improvement
									TransferExpencesNotListed = TransferExpencesNotListed + TransferExpences
									InvestmentNotListed = InvestmentNotListed + Investment
									If Investment > 0 Then
										If strAssetTypeNotListed = "" Then
											strAssetTypeNotListed = (Loopcnt + 1).ToString
										Else
											strAssetTypeNotListed = Trim(strAssetTypeNotListed.ToString) & "," & (Loopcnt + 1).ToString
										End If
									End If
								ElseIf AssetType = "Slump Sale" Then
									' Slump sales keep only sale and purchase totals.
									SalePriceSlumpSale = SalePriceSlumpSale + SalePrice
									PurchasePriceSlumpSale = PurchasePriceSlumpSale + PurchasePrice
								Else
									' Any unmatched non-STCG row without indexation lands in the
									' Section112 totals.
									SalePriceSection112 = SalePriceSection112 + SalePrice
									ValuationForStampSection112 = ValuationForStampSection112 + ValuationForStamp
									PurchasePriceSection112 = PurchasePriceSection112 + PurchasePrice
									ImprovementSection112 = ImprovementSection112 + Improvement
									TransferExpenceSection112 = TransferExpenceSection112 + TransferExpences
									InvestmentSection112 = InvestmentSection112 + Investment
									If Investment > 0 Then
										If strAssetTypeSection112 = "" Then
											strAssetTypeSection112 = (Loopcnt + 1).ToString
										Else
											strAssetTypeSection112 = Trim(strAssetTypeSection112.ToString) & "," & (Loopcnt + 1).ToString
										End If
									End If
								End If
							End If
					End Select
				End If
			Next
		End If

		'***Short Term Capital Gain Schedule filling** stcg table
		Dim dtInvestment As New DataTable
		' Column 4 of the STCG sheet receives the summed land and building short-term figures.
		sprSTCG_Sheet1.Cells(2, 4).Value = SalePriceListed
		sprSTCG_Sheet1.Cells(3, 4).Value = ValuationForStampListed
		' Full value is the larger of the two. Example: sale 500,000 and stamp 600,000 give
		' 600,000.
		sprSTCG_Sheet1.Cells(4, 4).Value = IIf(SalePriceListed > ValuationForStampListed, SalePriceListed, ValuationForStampListed)

		sprSTCG_Sheet1.Cells(6, 4).Value = PurchasePriceListed
		sprSTCG_Sheet1.Cells(7, 4).Value = ImprovementListed
		sprSTCG_Sheet1.Cells(8, 4).Value = TransferExpencesListed
		sprSTCG_Sheet1.Cells(11, 4).Value = InvestmentListed
		If InvestmentListed > 0 Then
			' This first read happens only when short-term land rows carry investments;
			' dtInvestment is read again unconditionally below.
			strsql = "select * from CGInvestment where AssesseeNo='" & intAssesseeNo.ToString() & "' and AY='" & strAY & "' "
			dtInvestment = Connect.GetTable(strsql)

			Dim dr As DataRow
			Dim rowindex As Integer
			If InvestmentProperty > 0 Then
				Dim dRows() As DataRow
				rowindex = 0
				' Picks CGInvestment rows whose AssetNo is in the recorded row-number list.
				dRows = dtInvestment.Select("AssetNo in (" & strAssetTypeListed & ")")
				For Each dr In dRows
					sprSTCG1_Sheet1.Cells(rowindex, 0).Text = dr("Section").ToString
					sprSTCG1_Sheet1.Cells(rowindex, 1).Text = dr("ExemptAmount").ToString
					rowindex = rowindex + 1
				Next
			End If
		End If
		' The arguments 11 and 4 match the cell that received InvestmentListed.
		TotalSTCGDetails(sprSTCG1_Sheet1, 11, 4)
		' Fixed label text written into the value column above the 111A sums.
		sprSTCG_Sheet1.Cells(17, 4).Text = "111A (For Others)"
		sprSTCG_Sheet1.Cells(18, 4).Value = STCG111A
		sprSTCG_Sheet1.Cells(20, 4).Value = STCG111AIndHuf
		sprSTCG_Sheet1.Cells(21, 4).Value = AmountExemptedSTCG111A
		sprSTCG_Sheet1.Cells(22, 4).Value = TaxAt20AmountSTCG111A

		sprSTCG_Sheet1.Cells(42, 4).Value = SalePriceOtherProperty
		sprSTCG_Sheet1.Cells(44, 4).Value = PurchasePriceOtherProperty
		sprSTCG_Sheet1.Cells(45, 4).Value = ImprovementOtherProperty
		sprSTCG_Sheet1.Cells(46, 4).Value = TransferExpencesOtherProperty

		' These cells are zeroed here rather than computed.
		sprSTCG_Sheet1.Cells(50, 4).Value = 0

		sprSTCG_Sheet1.Cells(56, 4).Value = lngSection50


		'********Long Term Capital Gain Schedule filling** ltcg table *******
		sprLTCG_Sheet1.Cells(2, 4).Value = SalePriceProperty
		sprLTCG_Sheet1.Cells(3, 4).Value = ValuationForStampProperty
		' Same larger-of rule as on the short-term sheet, applied to indexed land and building
		' rows.
		sprLTCG_Sheet1.Cells(4, 4).Value = IIf(SalePriceProperty > ValuationForStampProperty, SalePriceProperty, ValuationForStampProperty)
		sprLTCG_Sheet1.Cells(6, 4).Value = IndexCastProperty
		sprLTCG_Sheet1.Cells(7, 4).Value = ImprovementProperty
		sprLTCG_Sheet1.Cells(8, 4).Value = TransferExpencesProperty
		'Eligible deduction filling
		If InvestmentProperty > 0 Then
			' The total goes to cell (0,1) first; the loop below overwrites it when any
			' CGInvestment row matches.
			sprDeduct1_Sheet1.Cells(0, 1).Text = InvestmentProperty
		End If


		' This read is unconditional, so the later filters and the final listing always have the
		' assessee's CGInvestment rows.
		strsql = "select * from CGInvestment where AssesseeNo='" & intAssesseeNo.ToString() & "' and AY='" & strAY & "'"
		dtInvestment = Connect.GetTable(strsql)

		If InvestmentProperty > 0 Then
			Dim dr As DataRow
			Dim rowindex As Integer
			rowindex = 0
			Dim dRows() As DataRow
			dRows = dtInvestment.Select("AssetNo in (" & strAssetTypeProperty & ")")
			For Each dr In dRows
				' Adds a grid row when the matches outnumber the existing rows.
				If rowindex >= sprDeduct1_Sheet1.RowCount Then
					sprDeduct1_Sheet1.RowCount = sprDeduct1_Sheet1.RowCount + 1
				End If
				sprDeduct1_Sheet1.Cells(rowindex, 0).Text = dr("Section").ToString
				sprDeduct1_Sheet1.Cells(rowindex, 1).Text = dr("ExemptAmount").ToString
				rowindex = rowindex + 1
			Next

		End If
		' Runs after sprDeduct1 holds its detail rows.
		TotalLTCGDetails(sprDeduct1_Sheet1, 11, 4)

		'Filling Eligible Deductions
		'------------------------------------------------------------------------------'
		sprLTCG_Sheet1.Cells(14, 4).Value = SalePriceSlumpSale
		sprLTCG_Sheet1.Cells(55, 4).Value = SalePriceNotListed
		sprLTCG_Sheet1.Cells(57, 4).Value = IndexCastNotListed
		sprLTCG_Sheet1.Cells(58, 4).Value = ImprovementNotListed
		sprLTCG_Sheet1.Cells(59, 4).Value = TransferExpencesNotListed
		Dim ExemptAmount54EC As Double
		Dim ExemptAmountLTCGHoldingOther As Double

		' Resetting intRow to 0 makes the first written sprDeduct2 row land at the top.
		ExemptAmountLTCGHoldingOther = 0 : ExemptAmount54EC = 0 : intRow = 0
		If InvestmentNotListed > 0 Then 'if section is (54) 54F,54EC
			Dim dRows() As DataRow
			dRows = dtInvestment.Select("AssetNo in (" & strAssetTypeNotListed & ")")
			For Each dr As DataRow In dRows
				' Exempt amounts are split into two sums: section "54EC" and all other sections.
				If IIf(IsDBNull(dr("Section").ToString), "", dr("Section").ToString) = "54EC" Then
					ExemptAmount54EC += IIf(IsDBNull(dr("ExemptAmount").ToString), 0, dr("ExemptAmount").ToString)
				Else
					ExemptAmountLTCGHoldingOther += IIf(IsDBNull(dr("ExemptAmount").ToString), 0, dr("ExemptAmount").ToString)
				End If
			Next
		End If
		' Example: sections 54EC 50,000, 54 20,000 and 54F 30,000 give row 0 "54EC" 50000 and row
		' 1 "54F" 50000. With no 54EC amount, the "54F" row is row 0.
		If ExemptAmount54EC > 0 Then
			sprDeduct2_Sheet1.Cells(intRow, 0).Text = "54EC"
			sprDeduct2_Sheet1.Cells(intRow, 1).Text = ExemptAmount54EC
			intRow = intRow + 1
		End If
		If ExemptAmountLTCGHoldingOther > 0 Then
			sprDeduct2_Sheet1.Cells(intRow, 0).Text = "54F"
			sprDeduct2_Sheet1.Cells(intRow, 1).Text = ExemptAmountLTCGHoldingOther
			intRow = intRow + 1
		End If
		' Called after the sprDeduct2 rows are written; the cell arguments are 62,4 this time.
		TotalLTCGDetails(sprDeduct2_Sheet1, 62, 4)

		Dim totalLTCG As Double
		totalLTCG = 0
		sprLTCG_Sheet1.Cells(30, 4).Value = SalePriceSection112
		sprLTCG_Sheet1.Cells(32, 4).Value = PurchasePriceSection112
		sprLTCG_Sheet1.Cells(33, 4).Value = ImprovementSection112
		sprLTCG_Sheet1.Cells(34, 4).Value = TransferExpenceSection112

		' intRow is reset here, but this block does not use it.
		If InvestmentSection112 > 0 Then
			intRow = 0
			Dim dRows() As DataRow
			dRows = dtInvestment.Select("AssetNo in (" & strAssetTypeSection112 & ")")
			For Each dr As DataRow In dRows
				' Val turns blank exempt amounts into 0 before summing.
				totalLTCG = totalLTCG + Val(dr("ExemptAmount").ToString)
			Next
		End If
		' Sum of exempt amounts for Section112 rows that carry an investment.
		sprLTCG_Sheet1.Cells(37, 4).Value = totalLTCG ' added for if setoff done from longtermcapital gain 
		sprLTCG_Sheet1.Cells(65, 4).Value = 0
		sprLTCG_Sheet1.Cells(68, 4).Value = 0

		Dim dtDeemed As New DataTable
		' Reads the deemed capital gains and the schedule each one is claimed from.
		strsql = "Select DeductionClaimed,ClaimedFrom,DeemedCapitalGain from CGDeemed where AssesseeNo=" & intAssesseeNo.ToString() & " and AY='" & strAY & "'"
		dtDeemed = Connect.GetTable(strsql)
		Dim DeemedSTCG As Double
		DeemedSTCG = 0

		If dtDeemed.Rows.Count > 0 Then
			For intRow = 0 To dtDeemed.Rows.Count - 1
				' Rows go to sprDeduct8 at their position in dtDeemed, so rows before them that
				' are not LTCG leave those grid rows untouched.
				If dtDeemed.Rows(intRow).Item("ClaimedFrom") = "LTCG" Then
					sprDeduct8_Sheet1.Cells(intRow, 0).Text = dtDeemed.Rows(intRow).Item("DeductionClaimed").ToString
					sprDeduct8_Sheet1.Cells(intRow, 1).Text = dtDeemed.Rows(intRow).Item("DeemedCapitalGain").ToString
				ElseIf dtDeemed.Rows(intRow).Item("ClaimedFrom") = "STCG" Then
					' Adds the text after an implicit conversion; a non-numeric value raises an
					' error.
					DeemedSTCG = DeemedSTCG + dtDeemed.Rows(intRow).Item("DeemedCapitalGain").ToString
				End If
			Next
		End If
		' Total of deemed gains claimed from STCG.
		sprSTCG_Sheet1.Cells(54, 4).Value = DeemedSTCG
		'Eligible deduction for deemed STCG/LTCG
		'------------------------------------------------------------------------------'

		CalculateTotalCG()

		'********************************PRECHARGE PAID********************************************
		'Getting the amount paid up to the selected quarter

		strsql = "select * from CGInstallmentBreakup where AssesseeNo='" & intAssesseeNo.ToString() & "' and AY='" & strAY & "' order by InstallmentNo"

		' dt is reused for the installment breakups, ordered by InstallmentNo.
		dt = New DataTable
		dt = Connect.GetTable(strsql)
		Dim GridCol As Short
		GridCol = 0

		If dt.Rows.Count > 0 Then
			intRow = 0
			For intRow = 0 To dt.Rows.Count - 1
				' The first two installments are added together into column 1, on top of whatever
				' that cell already held. Negative amounts count as 0. Example: STCG10 values 100
				' and -40 add 100.
				If intRow = 0 Or intRow = 1 Then
					GridCol = 1
					sprSetOffCY_Sheet1.Cells(0, GridCol).Value = Val(sprSetOffCY_Sheet1.Cells(0, GridCol).Value) + IIf(Val(dt.Rows(intRow).Item("STCG10").ToString) < 0, 0, Val(dt.Rows(intRow).Item("STCG10").ToString))
					sprSetOffCY_Sheet1.Cells(1, GridCol).Value = Val(sprSetOffCY_Sheet1.Cells(1, GridCol).Value) + IIf(Val(dt.Rows(intRow).Item("STCG30").ToString) < 0, 0, Val(dt.Rows(intRow).Item("STCG30").ToString))
					sprSetOffCY_Sheet1.Cells(2, GridCol).Value = Val(sprSetOffCY_Sheet1.Cells(2, GridCol).Value) + IIf(Val(dt.Rows(intRow).Item("STCG").ToString) < 0, 0, Val(dt.Rows(intRow).Item("STCG").ToString))
					sprSetOffCY_Sheet1.Cells(3, GridCol).Value = Val(sprSetOffCY_Sheet1.Cells(3, GridCol).Value) + IIf(Val(dt.Rows(intRow).Item("LTCG10").ToString) < 0, 0, Val(dt.Rows(intRow).Item("LTCG10").ToString))
					sprSetOffCY_Sheet1.Cells(4, GridCol).Value = Val(sprSetOffCY_Sheet1.Cells(4, GridCol).Value) + IIf(Val(dt.Rows(intRow).Item("LTCG20").ToString) < 0, 0, Val(dt.Rows(intRow).Item("LTCG20").ToString))
				Else
					GridCol = GridCol + 1
					' Rows 2 to 4 go to columns 2 to 4. At the sixth row GridCol reaches 5 and the
					' loop exits before writing, so at most five rows are used.
					If intRow >= 5 Then Exit For
					sprSetOffCY_Sheet1.Cells(0, GridCol).Text = IIf(Val(dt.Rows(intRow).Item("STCG10").ToString) < 0, 0, Val(dt.Rows(intRow).Item("STCG10").ToString))
					sprSetOffCY_Sheet1.Cells(1, GridCol).Text = IIf(Val(dt.Rows(intRow).Item("STCG30").ToString) < 0, 0, Val(dt.Rows(intRow).Item("STCG30").ToString))
					sprSetOffCY_Sheet1.Cells(2, GridCol).Text = IIf(Val(dt.Rows(intRow).Item("STCG").ToString) < 0, 0, Val(dt.Rows(intRow).Item("STCG").ToString))
					sprSetOffCY_Sheet1.Cells(3, GridCol).Text = IIf(Val(dt.Rows(intRow).Item("LTCG10").ToString) < 0, 0, Val(dt.Rows(intRow).Item("LTCG10").ToString))
					sprSetOffCY_Sheet1.Cells(4, GridCol).Text = IIf(Val(dt.Rows(intRow).Item("LTCG20").ToString) < 0, 0, Val(dt.Rows(intRow).Item("LTCG20").ToString))
				End If
			Next
		End If

		' Lists every CGInvestment row of the assessee, not only the matched ones.
		For intRow = 0 To dtInvestment.Rows.Count - 1
			' Growing when intRow reaches RowCount-1 keeps one spare row after the last written
			' row. Example: with RowCount 3, writing row 2 grows it to 4.
			If intRow >= sprCGDeduct_Sheet1.RowCount - 1 Then
				sprCGDeduct_Sheet1.RowCount = sprCGDeduct_Sheet1.RowCount + 1
			End If
			sprCGDeduct_Sheet1.Cells(intRow, 0).Text = IIf(IsDBNull(dtInvestment.Rows(intRow).Item("Section").ToString), "", dtInvestment.Rows(intRow).Item("Section").ToString)
			sprCGDeduct_Sheet1.Cells(intRow, 1).Text = IIf(IsDBNull(dtInvestment.Rows(intRow).Item("ExemptAmount").ToString), "", dtInvestment.Rows(intRow).Item("ExemptAmount").ToString)
			sprCGDeduct_Sheet1.Cells(intRow, 3).Text = IIf(IsDBNull(dtInvestment.Rows(intRow).Item("InvestmentDate").ToString), "", dtInvestment.Rows(intRow).Item("InvestmentDate").ToString)
		Next

		' Calls the grid's Change handler directly with no sender or event args, so that handler
		' must cope with Nothing.
		sprCGDeduct_Change(Nothing, Nothing)
		' Five calls where the first argument is always the second plus 4, covering second
		' arguments 0 to 4.
		FillCGQuartlyBreakUp(4, 0)
		FillCGQuartlyBreakUp(5, 1)
		FillCGQuartlyBreakUp(6, 2)
		FillCGQuartlyBreakUp(7, 3)
		FillCGQuartlyBreakUp(8, 4)

FillScheduleCG_Exit:
		Exit Sub

FillScheduleCG_Error:
		' Reports the error, logs it under the "ITeR - FillScheduleCG" tag, and resumes at the
		' exit label so the sub returns normally.
		ClsError.ReportErrors() : ClsError.LogError("ITeR - FillScheduleCG")
		Resume FillScheduleCG_Exit
	End Sub
End Class
