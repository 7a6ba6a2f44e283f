' Loads one assessee's capital gain data for one assessment year from several tables into Spread
' grids, text boxes and check boxes, and saves the deemed capital gain grid back. LoadCapitalGain
' fills four areas in a fixed order: the main grid (one column per stored row), the six-row
' installment breakup grid, the section fields, and the set-off grid. It then calls CalculateTotal
' once everything is on screen. btnDeemed_Click writes the deemed grid back by deleting and
' re-inserting rows, then recalculates. LoadDeemedCapital fills that grid and its three totals.
' Every query is keyed by the shared intAssesseeNo and strAY and built in the shared StrSql.
Imports FarPoint.Win.Spread
Partial Public Class frmCapitalGain19
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Each stored capitalGain row becomes one grid column, and each field goes to a fixed row index,
  ''' so rows 0 to 25 act as the field layout of the sheet.
  ''' </summary>
  Private Sub LoadCapitalGain()
    Dim txt As New FarPoint.Win.Spread.CellType.ButtonCellType
    ' Single quotes in the year are doubled so the literal stays closed, and ordering by RowID
    ' keeps columns in the order they were saved.
    StrSql = "select * from capitalGain where AssesseeNo='" & intAssesseeNo.ToString() & "' and AY='" & Replace(strAY, "'", "''") & "' order by RowID"
    Dim dt As DataTable = Connect.GetTable(StrSql)
    ' Data columns start at 1, and Columns.Add inserts exactly as many columns as rows at that
    ' index, so the loop never writes to column 0.
    Dim ColNo As Integer = 1

    If dt.Rows.Count > 0 Then
      sprCapitalGain_Sheet1.Columns.Add(1, dt.Rows.Count)
      For k As Integer = 0 To dt.Rows.Count - 1
        ' DoEvents lets the progress label repaint while a long list of assets is loaded.
        System.Windows.Forms.Application.DoEvents()
        Label1.Text = "Data Loading....." & k.ToString
        sprCapitalGain_Sheet1.Columns(ColNo).Width = 124
        sprCapitalGain_Sheet1.Cells(0, ColNo).Text = dt.Rows(k)("AssetType").ToString()
        sprCapitalGain_Sheet1.Cells(1, ColNo).Text = dt.Rows(k)("AssetDesc").ToString()
        sprCapitalGain_Sheet1.Cells(2, ColNo).Text = dt.Rows(k)("ISINCode").ToString()
        sprCapitalGain_Sheet1.Cells(3, ColNo).Text = dt.Rows(k)("NoofShare").ToString()
        sprCapitalGain_Sheet1.Cells(4, ColNo).Text = dt.Rows(k)("SalePricePerShare").ToString()
        sprCapitalGain_Sheet1.Cells(5, ColNo).Text = dt.Rows(k)("FMVPerShare").ToString()
        sprCapitalGain_Sheet1.Cells(6, ColNo).Value = dt.Rows(k)("SalePrice").ToString()
        ' ShowChkAndBtn runs between rows 6 and 7, so the stored valuation value written next
        ' replaces whatever that cell holds.
        ShowChkAndBtn(ColNo)
        sprCapitalGain_Sheet1.Cells(7, ColNo).Value = dt.Rows(k)("ValuationForStamp").ToString()
        ' A stored -1 is the integer form of True, so the cell is set to True: "-1" gives Val -1,
        ' and the text becomes True.
        If Val(sprCapitalGain_Sheet1.Cells(7, ColNo).Value) = -1 Then
          sprCapitalGain_Sheet1.Cells(7, ColNo).Text = True
        End If
        sprCapitalGain_Sheet1.Cells(8, ColNo).Text = dt.Rows(k)("SaleDate").ToString()
        sprCapitalGain_Sheet1.Cells(9, ColNo).Text = dt.Rows(k)("FMV").ToString()
        sprCapitalGain_Sheet1.Cells(10, ColNo).Text = Val(dt.Rows(k)("COA").ToString())
        sprCapitalGain_Sheet1.Cells(11, ColNo).Text = dt.Rows(k)("PurchasePrice").ToString()
        sprCapitalGain_Sheet1.Cells(12, ColNo).Text = dt.Rows(k)("PurchaseDate").ToString()
        sprCapitalGain_Sheet1.Cells(13, ColNo).Text = dt.Rows(k)("AdvMoneyRet").ToString()
        sprCapitalGain_Sheet1.Cells(14, ColNo).Text = dt.Rows(k)("TransferExpences").ToString()
        sprCapitalGain_Sheet1.Cells(15, ColNo).Text = dt.Rows(k)("IndexCast").ToString()
        sprCapitalGain_Sheet1.Cells(15, ColNo).Tag = dt.Rows(k)("IndexCastRate").ToString()

        ' Only a positive improvement total turns row 16 into a button showing the amount; zero
        ' leaves the default cell type.
        If dt.Rows(k)("TotalImprovement").ToString() > 0 Then
          txt = New FarPoint.Win.Spread.CellType.ButtonCellType
          txt.Text = dt.Rows(k)("TotalImprovement").ToString()
          sprCapitalGain_Sheet1.Cells(16, ColNo).Text = dt.Rows(k)("TotalImprovement").ToString()
          sprCapitalGain_Sheet1.Cells(16, ColNo).CellType = txt
        End If
        sprCapitalGain_Sheet1.Cells(17, ColNo).Text = dt.Rows(k)("CapitalGain").ToString()
        sprCapitalGain_Sheet1.Cells(18, ColNo).Text = dt.Rows(k)("ShareOfAsset").ToString()
        sprCapitalGain_Sheet1.Cells(19, ColNo).Text = dt.Rows(k)("CapitalGainShares").ToString()
        ' The investment total uses the same rule on row 20.
        If dt.Rows(k)("TotalInvestment").ToString() > 0 Then
          txt = New FarPoint.Win.Spread.CellType.ButtonCellType
          txt.Text = dt.Rows(k)("TotalInvestment").ToString()
          sprCapitalGain_Sheet1.Cells(20, ColNo).Text = dt.Rows(k)("TotalInvestment").ToString()
          sprCapitalGain_Sheet1.Cells(20, ColNo).CellType = txt
        End If
        sprCapitalGain_Sheet1.Cells(21, ColNo).Text = dt.Rows(k)("TotalLTCG").ToString()
        sprCapitalGain_Sheet1.Cells(22, ColNo).Text = dt.Rows(k)("TotalSTCG").ToString()
        ' The DTAA amount uses the same rule on row 25, and the Val call turns an empty value into
        ' 0 and so no button.
        If Val(dt.Rows(k)("DTAAAmount").ToString()) > 0 Then
          txt = New FarPoint.Win.Spread.CellType.ButtonCellType
          txt.Text = dt.Rows(k)("DTAAAmount").ToString()
          sprCapitalGain_Sheet1.Cells(25, ColNo).Text = dt.Rows(k)("DTAAAmount").ToString()
          sprCapitalGain_Sheet1.Cells(25, ColNo).CellType = txt
        End If

        sprCapitalGain_Sheet1.Cells(23, ColNo).Text = Trim(dt.Rows(k)("CGType").ToString())
        sprCapitalGain_Sheet1.Cells(24, ColNo).Text = dt.Rows(k)("TaxRate").ToString()

        ' The STT tick is forced from the gain type and rate, overriding the stored row 7 value.
        ' For example, CGType "STCG" with TaxRate "15" ticks it unless the asset type is the 15%
        ' specify option, and "LTCG" at rate 0 ticks it for any status other than Non-Resident.
        If sprCapitalGain_Sheet1.Cells(23, ColNo).Text = "STCG" And Val(sprCapitalGain_Sheet1.Cells(24, ColNo).Value) = 15 And sprCapitalGain_Sheet1.Cells(0, ColNo).Text <> "STCG111A @ 15% (Specify)" Then
          sprCapitalGain_Sheet1.Cells(7, ColNo).Note = "Tick if Securities Transaction Tax (STT) is paid."
          sprCapitalGain_Sheet1.Cells(7, ColNo).Value = True
        ElseIf sprCapitalGain_Sheet1.Cells(23, ColNo).Text = "LTCG" And Val(sprCapitalGain_Sheet1.Cells(24, ColNo).Value) = 0 And strResStatus <> "Non-Resident" Then
          sprCapitalGain_Sheet1.Cells(7, ColNo).Note = "Tick if Securities Transaction Tax (STT) is paid."
          sprCapitalGain_Sheet1.Cells(7, ColNo).Value = True
        End If
        ColNo = ColNo + 1
      Next
    End If
   
    ' Load Capital Gain Breakup
    StrSql = "select * from CGInstallmentBreakup where AssesseeNo='" & intAssesseeNo.ToString() & "' and AY='" & Replace(strAY, "'", "''") & "' order by InstallmentNo"
    dt = New DataTable
    dt = Connect.GetTable(StrSql)

    If dt.Rows.Count > 0 Then
      ' Only the first six installments are shown, in grid rows 1 to 6. With eight stored rows, i
      ' = 6 and 7 jump to H1 and are ignored.
      For i = 0 To dt.Rows.Count - 1
        If i > 5 Then
          GoTo H1
        End If
        ' Val turns empty or non-numeric amounts into 0, so every shown breakup cell is numeric.
        sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 1).Text = Val(dt.Rows(i)("LTCG10").ToString())
        sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 2).Text = Val(dt.Rows(i)("LTCG20").ToString())
        sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 3).Text = Val(dt.Rows(i)("STCG10").ToString())
        sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 4).Text = Val(dt.Rows(i)("STCG").ToString())
        sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 5).Text = Val(dt.Rows(i)("STCG30").ToString())
        sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 6).Text = Val(dt.Rows(i)("TotalAmount").ToString())
H1:
      Next
    End If

    ' Load CG Section 112
    StrSql = "Select * From CGOther Where  AssesseeNo = '" & intAssesseeNo.ToString() & "' and AY = '" & Replace(strAY, "'", "''") & "'"
    dt = New DataTable
    dt = Connect.GetTable(StrSql)
    ' Only the first CGOther row is read; further rows for the same assessee and year have no
    ' effect.
    If dt.Rows.Count > 0 Then
      txt947111A.Text = dt.Rows(0)("us947111A").ToString()
      txt947Not111A.Text = dt.Rows(0)("us947Not111A").ToString()
      txtLTCGExemptCalculated.Text = dt.Rows(0)("LTCG10").ToString()
      txtBuyBcakShares.Text = dt.Rows(0)("BuyBackShare").ToString()
      txtLanAcquir.Text = dt.Rows(0)("LandAcquired").ToString()
      txtAgriLandExempt.Text = dt.Rows(0)("ExemptAgriculture").ToString()
      ' A null flag maps to unchecked; otherwise the stored value sets the check box.
      chk112AFill.Checked = IIf(IsDBNull(dt.Rows(0)("MultipalExemptionFlag")) = True, False, dt.Rows(0)("MultipalExemptionFlag"))
      chkCGDetailsAnnux.Checked = IIf(IsDBNull(dt.Rows(0)("CGDetailsAnnux")) = True, False, dt.Rows(0)("CGDetailsAnnux"))
    End If

    ' Load CG Set Off Loss
    StrSql = "select * from CGSetoff where AssesseeNo='" & intAssesseeNo.ToString() & "' and AY='" & Replace(strAY, "'", "''") & "'"
    dt = New DataTable
    dt = Connect.GetTable(StrSql)
    Dim ColName As String = ""
    Dim k1 As Short = 0
    If dt.Rows.Count > 0 Then
      Dim n As Short
      For n = 0 To dt.Rows.Count - 1
        ' ToString turns a null type into an empty string, which matches none of the cases below.
        ColName = IIf(IsDBNull(dt.Rows(n)("TypeOfCapital").ToString()), "", dt.Rows(n)("TypeOfCapital").ToString())
        ' Labels must match exactly, including trailing spaces. "Total Loss set off " goes to row
        ' 6. An unmatched label keeps the previous k1 (0 at first), so its values overwrite that
        ' row.
        Select Case ColName
          Case "Loss to be set off"
            k1 = 0
          Case "Short Term Capital Gain @ 15 %"
            k1 = 1
          Case "Short Term Capital Gain @ 30 %"
            k1 = 2
          Case "Short Term Capital Gain @ App."
            k1 = 3
          Case "Long Term Capital Gain @ 10%"
            k1 = 4
          Case "Long Term Capital Gain @20@"
            k1 = 5
          Case "Total Loss set off "
            k1 = 6
          Case "Loss remaining after set off "
            k1 = 7
        End Select

        sprCGSetOff_Sheet1.Cells(k1, 1).Value = Val(dt.Rows(n)("Income").ToString())
        sprCGSetOff_Sheet1.Cells(k1, 2).Value = Val(dt.Rows(n)("STCG15").ToString())
        sprCGSetOff_Sheet1.Cells(k1, 3).Value = Val(dt.Rows(n)("STCG30").ToString())
        sprCGSetOff_Sheet1.Cells(k1, 4).Value = Val(dt.Rows(n)("STCGApp").ToString())
        sprCGSetOff_Sheet1.Cells(k1, 5).Value = Val(dt.Rows(n)("LTCG10").ToString())
        sprCGSetOff_Sheet1.Cells(k1, 6).Value = Val(dt.Rows(n)("LTCG20").ToString())
        sprCGSetOff_Sheet1.Cells(k1, 7).Value = Val(dt.Rows(n)("CGafterSetOff").ToString())
      Next
    End If
    ' Totals are computed only after every grid and box above has been filled.
    CalculateTotal()
  End Sub
  ''' <summary>
  ''' Saves the deemed grid by replacing all stored rows for this assessee and year, then
  ''' recalculates in a fixed order.
  ''' </summary>
  Private Sub btnDeemed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeemedOK.Click
    ' Any runtime error jumps to L1, which logs and reports it and then leaves through L0.
    On Error GoTo L1
    Dim dr As DataRow
    Dim i As Short
    grbDeemedCapital.Visible = False
    ' Existing rows are deleted first, so the grid becomes the full stored set and no duplicates
    ' build up on repeated saves.
    StrSql = "Delete from CGDeemed where AssesseeNo=" & intAssesseeNo.ToString() & "  and AY='" & Replace(strAY, "'", "''") & "'"
    Call Connect.RunSql(StrSql)

    ' After the delete this select returns an empty table, which supplies the column schema for
    ' the new rows.
    StrSql = "Select * from CGDeemed where AssesseeNo=" & intAssesseeNo.ToString() & " and AY='" & Replace(strAY, "'", "''") & "'"
    Dim dt As DataTable = Connect.GetTable(StrSql)
    ' Rows with an empty asset cell are skipped, even inside the non-empty range.
    For i = 0 To sprDeemedCapitalGain_Sheet1.NonEmptyRowCount - 1
      If sprDeemedCapitalGain_Sheet1.Cells(i, 0).Text <> "" Then
        dr = dt.NewRow()
        dr("AssesseeNo") = intAssesseeNo.ToString()
        dr("AY") = strAY
        dr("Asset") = sprDeemedCapitalGain_Sheet1.Cells(i, 0).Text
        dr("DeductionClaimed") = sprDeemedCapitalGain_Sheet1.Cells(i, 1).Text
        dr("ClaimedFrom") = sprDeemedCapitalGain_Sheet1.Cells(i, 2).Text
        dr("PreviousYear") = sprDeemedCapitalGain_Sheet1.Cells(i, 3).Text
        dr("Year") = sprDeemedCapitalGain_Sheet1.Cells(i, 4).Text
        ' Val stores a blank amount cell as 0 instead of failing the conversion.
        dr("AmountInvested") = Val(sprDeemedCapitalGain_Sheet1.Cells(i, 5).Value)
        dr("AmountUtilized") = Val(sprDeemedCapitalGain_Sheet1.Cells(i, 6).Value)
        dr("DeemedCapitalGain") = Val(sprDeemedCapitalGain_Sheet1.Cells(i, 7).Value)
        dr("AmountUtilizedAftMarch20") = Val(sprDeemedCapitalGain_Sheet1.Cells(i, 8).Value)
        dt.Rows.Add(dr)
      End If
    Next
    ' The same select text is passed with the table so the added rows can be written back.
    Connect.UpdateDataSet(StrSql, dt)

    ' The breakup is rebuilt before totals and inter-head set-off, so those two can see the new
    ' deemed amounts.
    CalculateCapitalGainBreakUp()
    CalculateTotal()
    CGInterHeadSetoff()
L0:
    Exit Sub
L1:
    ClsError.LogError("frmCGCapitalGain - btnDeemed_Click")
    ClsError.ReportErrors()
    Resume L0
  End Sub

  ''' <summary>
  ''' Shows the deemed panel at a fixed position, 20 pixels narrower than pnlmain, and places the
  ''' cursor on the first empty grid row.
  ''' </summary>
  Private Sub btnDeemedCapital_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeemedCapital.Click
    grbDeemedCapital.Visible = True
    grbDeemedCapital.Location = New Point(8, 320)
    grbDeemedCapital.Size = New Point(pnlmain.Width - 20, 350)
    grbDeemedCapital.BringToFront()
    sprDeemedCapitalGain_Sheet1.SetActiveCell(sprDeemedCapitalGain_Sheet1.NonEmptyRowCount, 0)
    TextBackColorSubForm(grbDeemedCapital)
  End Sub
  ''' <summary>
  ''' Fills the deemed grid from CGDeemed and adds column 7 into LTCG, STCG and overall totals.
  ''' </summary>
  Private Sub LoadDeemedCapital()
    On Error GoTo L1
    ' Totals start at 0 so that a reload does not add onto old sums.
    txtDeemedLTCG.Text = 0
    txtDeemedSTCG.Text = 0
    txtDeemedTotal.Text = 0

    StrSql = "Select * from CGDeemed where AssesseeNo=" & intAssesseeNo.ToString() & "  and AY='" & Replace(strAY, "'", "''") & "'"
    Dim dt As DataTable = Connect.GetTable(StrSql)
    Dim n As Short
    If dt.Rows.Count > 0 Then
      ' Inserts one grid row per stored row at index 1 before the cells are filled.
      sprDeemedCapitalGain_Sheet1.AddRows(1, dt.Rows.Count)
      For n = 0 To dt.Rows.Count - 1
        sprDeemedCapitalGain_Sheet1.Cells(n, 0).Text = dt.Rows(n)("Asset").ToString()
        sprDeemedCapitalGain_Sheet1.Cells(n, 1).Text = dt.Rows(n)("DeductionClaimed").ToString()
        sprDeemedCapitalGain_Sheet1.Cells(n, 2).Text = dt.Rows(n)("ClaimedFrom").ToString()
        sprDeemedCapitalGain_Sheet1.Cells(n, 3).Text = dt.Rows(n)("PreviousYear").ToString()
        sprDeemedCapitalGain_Sheet1.Cells(n, 4).Text = dt.Rows(n)("Year").ToString()
        sprDeemedCapitalGain_Sheet1.Cells(n, 5).Text = dt.Rows(n)("AmountInvested").ToString()
        sprDeemedCapitalGain_Sheet1.Cells(n, 6).Text = dt.Rows(n)("AmountUtilized").ToString()
        sprDeemedCapitalGain_Sheet1.Cells(n, 7).Text = dt.Rows(n)("DeemedCapitalGain").ToString()
        sprDeemedCapitalGain_Sheet1.Cells(n, 8).Text = dt.Rows(n)("AmountUtilizedAftMarch20").ToString()

        ' Column 2 decides the bucket. For example, rows of LTCG 100, STCG 50 and a blank type
        ' with 20 give LTCG 100, STCG 50 and total 170.
        If sprDeemedCapitalGain_Sheet1.Cells(n, 2).Text = "LTCG" Then
          txtDeemedLTCG.Text = Val(txtDeemedLTCG.Text) + Val(sprDeemedCapitalGain_Sheet1.Cells(n, 7).Value)
        End If
        If sprDeemedCapitalGain_Sheet1.Cells(n, 2).Text = "STCG" Then
          txtDeemedSTCG.Text = Val(txtDeemedSTCG.Text) + Val(sprDeemedCapitalGain_Sheet1.Cells(n, 7).Value)
        End If
        txtDeemedTotal.Text = Val(txtDeemedTotal.Text) + Val(sprDeemedCapitalGain_Sheet1.Cells(n, 7).Value)
      Next
    End If
L0:
    Exit Sub
L1:
    ClsError.LogError("frmCGCapitalGain - btnDeemedCapital_Click")
    ClsError.ReportErrors()
    Resume L0
  End Sub

End Class
