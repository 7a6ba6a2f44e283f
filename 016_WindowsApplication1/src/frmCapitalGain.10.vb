' Runs the capital-gain entry grid and its pop-up investment and improvement grids. When an asset
' type is picked in a row's combo, the row is restyled: column 2 becomes an STT checkbox, a
' buyer-details button or plain text, and an ISIN list may be loaded into column 3. A picked ISIN
' entry is then split into its code, name and FMV cells, and the row is recalculated. Exemption
' details are saved to CGExemption by deleting the serial's rows and inserting the grid's rows.
' Deletion acts on whichever grid was last recorded as the active spread, and removing a
' capital-gain row also deletes and renumbers its linked database rows.
Imports ElvaTec
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports System.Math
Imports System.Web

Partial Public Class frmCapitalGain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ShowChkAndBtn runs before the import check, so rows filled from Excel still get the right
    ''' column 2 cell type. The rest is skipped while importing: improvement locks, the default STT
    ''' tick, the focus move, ISIN splitting and the recalculation.
    ''' </summary>
    Private Sub sprCapitalGain_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprCapitalGain.ComboCloseUp
        ShowChkAndBtn(e.Row)

        If blnImportExcel = True Then Exit Sub

        EnableImprovementDetails(e.Row)
        ' ShowChkAndBtn has just made column 2 a checkbox for listed-security types, so a newly
        ' chosen listed row starts with STT ticked.
        If TypeOf sprCapitalGain.ActiveSheet.Cells(e.Row, 2).CellType Is CheckBoxCellType Then
            sprCapitalGain_Sheet1.Cells(e.Row, 2).Value = True
        End If
        ' Moves focus one column right of the active cell, using the active row rather than e.Row.
        sprCapitalGain_Sheet1.SetActiveCell(sprCapitalGain_Sheet1.ActiveRowIndex, sprCapitalGain_Sheet1.ActiveColumnIndex + 1)
        If sprCapitalGain_Sheet1.Cells(e.Row, 0).Text = "Convert to Stock in Trade" Then
            sprCapitalGain_Sheet1.Cells(e.Row, 1).Note = "Fair market value of such inventory will be included in income."
        End If
        Dim strA As String
        strA = sprCapitalGain_Sheet1.Cells(e.Row, 3).Text
        ' An entry picked from AddISINList has the form "A | B | 5". Splitting on the bare pipe
        ' gives "A ", " B " and " 5", so the spaces stay on the pieces. Column 3 gets the code,
        ' column 1 the name and column 6 the FMV.
        If strA.Contains("|") Then
            sprCapitalGain_Sheet1.Cells(e.Row, 3).Text = Split(strA, "|")(0).ToString
            ' The 25-character limit counts the leading space left by the separator. A long name
            ' keeps its first 25 characters, space included, and Trim then drops that space.
            ' Shorter names are stored untrimmed.
            If Len(Split(strA, "|")(1).ToString) > 25 Then
                sprCapitalGain_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strA, "|")(1).ToString.Substring(0, 25))
            Else
                sprCapitalGain_Sheet1.Cells(e.Row, 1).Text = Split(strA, "|")(1).ToString
            End If
            sprCapitalGain_Sheet1.Cells(e.Row, 6).Text = Split(strA, "|")(2).ToString
        End If
        ' Recalculates the row only after the code, name and FMV cells have been filled.
        CapitalGainCalculation(e.Row, 1)
    End Sub

    ''' <summary>
    ''' Column 0 is compared in upper case to pick column 2's cell type and the lock state of
    ''' columns 10 and 11. Outside form load, it first clears columns 11 and 14 and tints columns 3
    ''' to 6 lavender. Only the listed-security branch turns those cells back to white.
    ''' </summary>
    Private Sub ShowChkAndBtn(ByVal inRow As Short, Optional ByVal intB As Short = 0)
        ' During form load, saved values and colours are left alone and only cell types are
        ' rebuilt.
        If Not blnFormLoad Then
            sprCapitalGain_Sheet1.Cells(inRow, 11).Text = ""
            sprCapitalGain_Sheet1.Cells(inRow, 14).Text = ""
            sprCapitalGain_Sheet1.Cells(inRow, 3).BackColor = Color.FromArgb(236, 229, 255)
            sprCapitalGain_Sheet1.Cells(inRow, 4).BackColor = Color.FromArgb(236, 229, 255)
            sprCapitalGain_Sheet1.Cells(inRow, 5).BackColor = Color.FromArgb(236, 229, 255)
            sprCapitalGain_Sheet1.Cells(inRow, 6).BackColor = Color.FromArgb(236, 229, 255)
        End If

        'Show Btn For Buyer Detils
        Select Case UCase(sprCapitalGain_Sheet1.Cells(inRow, 0).Text)
            ' Listed types get white cells, an ISIN combo and the STT checkbox, and columns 10 and
            ' 11 are unlocked. A button left in column 1 is swapped for a text cell.
            Case "LISTED SHARES AND SECURITIES", "UNITS OF UTI OR EQUITY ORIENTED MUTUAL FUND", "LISTED SECURITIES/UNITS" 'Last combo values
                If Not blnFormLoad Then
                    sprCapitalGain_Sheet1.Cells(inRow, 3).BackColor = Color.White
                    sprCapitalGain_Sheet1.Cells(inRow, 4).BackColor = Color.White
                    sprCapitalGain_Sheet1.Cells(inRow, 5).BackColor = Color.White
                    sprCapitalGain_Sheet1.Cells(inRow, 6).BackColor = Color.White

                    ' The ISIN combo is not built during Excel import, so imported codes stay as
                    ' plain text.
                    If blnImportExcel = False Then AddISINList(inRow) ' Load ISIN In Spread
                End If
                Dim chkSTT As New CheckBoxCellType
                chkSTT.Caption = "STT Paid"
                sprCapitalGain_Sheet1.Cells(inRow, 2).CellType = chkSTT
                sprCapitalGain_Sheet1.Cells(inRow, 2).Note = "Tick if Securities Transaction Tax (STT) is paid."
                sprCapitalGain_Sheet1.Cells(inRow, 10).Locked = False
                sprCapitalGain_Sheet1.Cells(inRow, 11).Locked = False
                If TypeOf sprCapitalGain_Sheet1.Cells(inRow, 1).CellType Is ButtonCellType Then
                    Dim text As New TextCellType
                    sprCapitalGain_Sheet1.Cells(inRow, 1).CellType = text
                End If
            ' Land and building types get a Buyer Details button in column 2. Columns 10 and 11
            ' are cleared, and this branch does not test blnFormLoad.
            Case "AGRICULTURAL LAND", "LAND", "PLOT", "RESIDENTIAL PROPERTY", "BUILDING", "SHOP"
                Dim btnBuyerDetails As New ButtonCellType
                btnBuyerDetails.Text = "Buyer Details"
                sprCapitalGain_Sheet1.Cells(inRow, 2).CellType = btnBuyerDetails
                Dim number1 As New NumberCellType
                number1.DecimalPlaces = 0
                number1.MaximumValue = 999999999999
                number1.MinimumValue = -999999999999
                number1.ShowSeparator = True
                sprCapitalGain_Sheet1.Cells(inRow, 11).Text = ""
                sprCapitalGain_Sheet1.Cells(inRow, 10).Text = ""

            ' Any other type has a button or checkbox in column 2 replaced by an empty text cell,
            ' and columns 10 and 11 are locked and emptied. During form load none of this runs.
            Case Else
                If Not blnFormLoad Then
                    If TypeOf sprCapitalGain_Sheet1.Cells(inRow, 2).CellType Is ButtonCellType Then
                        Dim text As New TextCellType
                        sprCapitalGain_Sheet1.Cells(inRow, 2).CellType = text
                        sprCapitalGain_Sheet1.Cells(inRow, 2).Text = ""
                    End If
                    If TypeOf sprCapitalGain_Sheet1.Cells(inRow, 2).CellType Is CheckBoxCellType Then
                        Dim text As New TextCellType
                        sprCapitalGain_Sheet1.Cells(inRow, 2).CellType = text
                        sprCapitalGain_Sheet1.Cells(inRow, 2).Text = ""
                    End If
                    Dim number1 As New NumberCellType
                    Dim dbGainAmount As Double = Val(sprCapitalGain_Sheet1.Cells(inRow, 7).Value)
                    number1.DecimalPlaces = 0
                    number1.MaximumValue = 999999999999
                    number1.MinimumValue = -999999999999
                    number1.ShowSeparator = True
                    sprCapitalGain_Sheet1.Cells(inRow, 10).Locked = True
                    sprCapitalGain_Sheet1.Cells(inRow, 11).Locked = True
                    sprCapitalGain_Sheet1.Cells(inRow, 10).Text = ""
                    sprCapitalGain_Sheet1.Cells(inRow, 11).Text = ""
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Fills column 3's combo from every ISINMaster row with a non-empty FundName, sorted by name.
    ''' Each item is built as "ISIN | name | FMV", which the combo close-up handler splits again.
    ''' The combo is editable and drops 20 rows. On any error, the error is logged and reported and
    ''' the routine leaves through DONE without changing the cell type.
    ''' </summary>
    Public Sub AddISINList(ByVal intRow As Short)
        On Error GoTo L1
        Dim dt As DataTable
        Dim strarr() As String
        Dim I As Short
        BriteRexMain.StrSql = "select ISIN,FundName,FMV from ISINMaster where FundName<>'' order by FundName"
        dt = Connect.GetTable(BriteRexMain.StrSql)
        ' With no matching rows this becomes an array with upper bound -1, which is empty, so the
        ' combo gets no items.
        ReDim strarr(dt.Rows.Count - 1)

        For I = 0 To dt.Rows.Count - 1
            strarr(I) = dt.Rows(I)("ISIN").ToString & " | " & dt.Rows(I)("Fundname").ToString & " | " & dt.Rows(I)("FMV").ToString
        Next
        Dim cmbBoxCellType As New ComboBoxCellType
        cmbBoxCellType.ListOffset = 0
        cmbBoxCellType.ListWidth = 0
        cmbBoxCellType.MaxDrop = 20
        cmbBoxCellType.Editable = True
        cmbBoxCellType.Items = strarr

        Me.sprCapitalGain_Sheet1.Cells(intRow, 3).CellType = cmbBoxCellType
DONE:
        Exit Sub
L1:
        Call ClsError.LogError("frmCapitalGain - AddISINList()")
        Call ClsError.ReportErrors()
        Resume DONE
    End Sub


    ''' <summary>
    ''' Stores the row's type in the form-level strAssetType, then adds guidance notes and locks per
    ''' type. The match is case-sensitive, unlike ShowChkAndBtn's upper-case match. Most listed
    ''' types lock column 18; Foreign Exchange Assets locks column 17. Types not listed unlock
    ''' column 17.
    ''' </summary>
    Private Sub EnableImprovementDetails(ByVal intRow As Integer)
        strAssetType = sprCapitalGain_Sheet1.Cells(intRow, 0).Text
        Dim btn As New ButtonCellType
        Select Case strAssetType
            Case "Listed Securities/Units", "Zero Coupon Bonds / Mutual Fund Not listed / Asset Without Indexation", "Other Securities"
                sprCapitalGain_Sheet1.Cells(intRow, 18).Locked = True 'Improvement Details - Date - Add Type Of Improvement
            Case "Bouns Issue"
                sprCapitalGain_Sheet1.Cells(intRow, 18).Locked = True 'Improvement Details - Date - Add Type Of Improvement
            Case "Right Entitlement"
                sprCapitalGain_Sheet1.Cells(intRow, 9).Note = "'Date of Renouncement' in favour of Renouncee."
                sprCapitalGain_Sheet1.Cells(intRow, 13).Note = "'Date of Offer' made by the Company."
                sprCapitalGain_Sheet1.Cells(intRow, 18).Locked = True 'Improvement Details - Date - Add Type Of Improvement

            Case "Goodwill"
                sprCapitalGain_Sheet1.Cells(intRow, 12).Note = "Cost of acquisition of self generated goodwill should be taken as NIL. If goodwill is purchased and later on sold then the actual purchase price will be taken as cost of acquisition."
                sprCapitalGain_Sheet1.Cells(intRow, 18).Locked = True 'Improvement Details - Date - Add Type Of Improvement

            Case "Trade mark or Brand Name", "Rights or Permits"
                sprCapitalGain_Sheet1.Cells(intRow, 17).Note = "Cost of acquisition of self generated asset should be taken as NIL. If asset is purchased and later on sold then the actual purchase price will be taken as cost of acquisition."
            Case "Depreciable Asset"
                sprCapitalGain_Sheet1.Cells(intRow, 18).Locked = True 'Improvement Details - Date - Add Type Of Improvement
            Case "Slump Sale"
                sprCapitalGain_Sheet1.Cells(intRow, 12).Note = "'Net Worth' of the undertaking or division shall be deemed to be the cost of acquisition, and improvement; and no indexation will be allowed."
            Case "Foreign Exchange Assets"
                ' Foreign exchange assets are accepted only for a foreign company or a
                ' non-resident. Otherwise the type cell is cleared and the routine exits before
                ' any note or lock is set.
                If BriteRexMain.strAssesseeStatus = "Foreign Company" Or BriteRexMain.strResStatus = "Non-Resident" Then
                Else
                    MsgBox("Applicable only in case of Non Resident or Foreign Company", MsgBoxStyle.Information)
                    sprCapitalGain_Sheet1.Cells(intRow, 0).Text = ""
                    Exit Sub
                End If
                sprCapitalGain_Sheet1.Cells(intRow, 0).Note = "Foreign exchange asset means those 'specified assets' acquired or purchased with, or subscribed to in, convertible foreign exchange." & vbNewLine & vbNewLine & "The following are 'specified assets' for this purpose:" & vbNewLine & vbNewLine & "a. Shares in an Indian company (public or private)" & vbNewLine & vbNewLine & "b. Debentures issued by an Indian Company which is not private company." & vbNewLine & vbNewLine & "c. Deposits with an Indian company which is not a private company, it may be even deposit with SBI or any other banking company;" & vbNewLine & vbNewLine & "d. Any security of the Central Government; and" & vbNewLine & vbNewLine & "e. Such other assets as the Central Government may specify in this behalf by notification in the Official Gazette"
                sprCapitalGain_Sheet1.Cells(intRow, 1).Note = "Foreign exchange asset means those 'specified assets' acquired or purchased with, or subscribed to in, convertible foreign exchange." & vbNewLine & vbNewLine & "The following are 'specified assets' for this purpose:" & vbNewLine & vbNewLine & "a. Shares in an Indian company (public or private)" & vbNewLine & vbNewLine & "b. Debentures issued by an Indian Company which is not private company." & vbNewLine & vbNewLine & "c. Deposits with an Indian company which is not a private company, it may be even deposit with SBI or any other banking company;" & vbNewLine & vbNewLine & "d. Any security of the Central Government; and" & vbNewLine & vbNewLine & "e. Such other assets as the Central Government may specify in this behalf by notification in the Official Gazette"
                ' Cost in column 12 is forced to 0 for this type.
                sprCapitalGain_Sheet1.Cells(intRow, 12).Value = 0
                sprCapitalGain_Sheet1.Cells(intRow, 17).Locked = True 'Improvement Details - Date - Add Type Of Improvement
            Case Else
                sprCapitalGain_Sheet1.Cells(intRow, 17).Locked = False
        End Select
    End Sub


    ''' <summary>
    ''' Replaces all CGExemption rows for the current assessee, AY and intExemptionSrNo with one row
    ''' per non-empty row of the details grid. It then hides the panel and copies the two totals
    ''' back to the investment grid.
    ''' </summary>
    Private Sub btnInvestmentOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInvestmentOk.Click
        Dim dt As DataTable
        Dim dr As DataRow
        Dim rowCtr As Short

        BriteRexMain.StrSql = "Delete from CGExemption where AssesseeNo='" & BriteRexMain.intAssesseeNo.ToString & "' and AY='" & BriteRexMain.strAY & "' and Srno=" & intExemptionSrNo.ToString & ""
        Connect.RunSql(BriteRexMain.StrSql)

        BriteRexMain.StrSql = "select * from CGExemption where AssesseeNo='" & BriteRexMain.intAssesseeNo.ToString & "' and AY='" & BriteRexMain.strAY & "' and Srno=" & intExemptionSrNo.ToString & ""
        ' The delete has just run, so this select returns an empty table that carries
        ' CGExemption's columns for the new rows.
        dt = Connect.GetTable(BriteRexMain.StrSql)

        For rowCtr = 0 To sprInvestmentDetails_Sheet1.NonEmptyRowCount - 1
            dr = dt.NewRow
            dr("AY") = BriteRexMain.strAY
            dr("AssesseeNo") = BriteRexMain.intAssesseeNo
            dr("Srno") = intExemptionSrNo
            dr("AssetNo") = Val(sprInvestmentDetails_Sheet1.Cells(rowCtr, 0).Value)
            dr("CapitalGain") = Val(sprInvestmentDetails_Sheet1.Cells(rowCtr, 1).Value)
            dr("Investment") = Val(sprInvestmentDetails_Sheet1.Cells(rowCtr, 2).Value)
            dr("Exemption") = Val(sprInvestmentDetails_Sheet1.Cells(rowCtr, 3).Value)
            dt.Rows.Add(dr)
        Next
        ' Saves the added rows using the same select text that produced the table.
        Connect.UpdateDataSet(BriteRexMain.StrSql, dt)

        grbInvestmentDetails.Visible = False

        ' The serial is 1-based, so serial 3 writes total investment and exemption into columns 4
        ' and 5 of grid row 2.
        sprInvestment_Sheet1.Cells(intExemptionSrNo - 1, 4).Value = Val(txtTotalInvestment.Text)
        sprInvestment_Sheet1.Cells(intExemptionSrNo - 1, 5).Value = Val(txtTotalExemption.Text)

    End Sub

    ''' <summary>
    ''' Exemption in column 3 is the lesser of the gain in column 1 and the investment in column 2.
    ''' For example, a gain of 500000 with an investment of 300000 gives 300000.
    ''' </summary>
    Private Sub sprInvestmentDetails_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprInvestmentDetails.Change
        sprInvestmentDetails_Sheet1.Cells(e.Row, 3).Value = IIf(Val(sprInvestmentDetails_Sheet1.Cells(e.Row, 1).Value) < Val(sprInvestmentDetails_Sheet1.Cells(e.Row, 2).Value), Val(sprInvestmentDetails_Sheet1.Cells(e.Row, 1).Value), Val(sprInvestmentDetails_Sheet1.Cells(e.Row, 2).Value))
        Dim Ctr As Short
        ' Both totals are reset and summed again over all non-empty rows, because the edited row
        ' can be anywhere in the grid.
        txtTotalInvestment.Text = 0
        txtTotalExemption.Text = 0
        For Ctr = 0 To sprInvestmentDetails_Sheet1.NonEmptyRowCount - 1
            txtTotalInvestment.Text = Val(txtTotalInvestment.Text) + Val(sprInvestmentDetails_Sheet1.Cells(Ctr, 2).Value)
            txtTotalExemption.Text = Val(txtTotalExemption.Text) + Val(sprInvestmentDetails_Sheet1.Cells(Ctr, 3).Value)
        Next Ctr
    End Sub

    Private Sub sprCapitalGain_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprCapitalGain.MouseDown
        ' Records this grid as the one the shared Delete menu acts on.
        BriteRexMain.activeSpread = sprCapitalGain
    End Sub

    ''' <summary>
    ''' Chooses what to delete by the name of the last recorded active spread. Each branch then
    ''' refreshes that grid's dependent totals from the rows that remain.
    ''' </summary>
    Private Sub mnuDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDelete.Click
        If BriteRexMain.activeSpread.Name = "sprCapitalGain" Then
            ' Linked rows must go before the grid row is removed, because the asset number comes
            ' from the active row. Asset numbers are 1-based, so active row 2 is AssetNo 3.
            DeleteAndSetNewAssetNo("CGImprovement", sprCapitalGain_Sheet1.ActiveRowIndex + 1)
            DeleteAndSetNewAssetNo("CGInvestment", sprCapitalGain_Sheet1.ActiveRowIndex + 1)

            BriteRexMain.DeleteRows(BriteRexMain.activeSpread)
            ' After a main-grid row is removed, the breakup, totals and inter-head set-off are
            ' recomputed in that order.
            CalculateCapitalGainBreakUp()
            CalculateTotal()
            CGInterHeadSetoff()
        ElseIf BriteRexMain.activeSpread.Name = "sprImprovement" Then
            BriteRexMain.DeleteRows(BriteRexMain.activeSpread)
            txtTotalImprovement.Text = 0
            Dim rowCtr As Short
            For rowCtr = 0 To sprImprovement_Sheet1.NonEmptyRowCount - 1
                ' The improvement total is rounded after each addition.
                txtTotalImprovement.Text = Math.Round(Val(txtTotalImprovement.Text) + Val(sprImprovement_Sheet1.Cells(rowCtr, 2).Value))
            Next rowCtr
        ElseIf BriteRexMain.activeSpread.Name = "sprInvestment" Then
            BriteRexMain.DeleteRows(BriteRexMain.activeSpread)
            txtTotalCGExempt.Text = 0
            Dim rowCtr As Short
            For rowCtr = 0 To sprInvestment_Sheet1.NonEmptyRowCount - 1
                txtTotalCGExempt.Text = Val(txtTotalCGExempt.Text) + Val(sprInvestment_Sheet1.Cells(rowCtr, 5).Value)
            Next rowCtr
        ElseIf BriteRexMain.activeSpread.Name = "sprInvestmentDetails" Then
            ' This branch only recomputes both totals from the grid's current rows.
            txtTotalInvestment.Text = 0
            txtTotalExemption.Text = 0
            Dim rowCtr As Short
            For rowCtr = 0 To sprInvestmentDetails_Sheet1.NonEmptyRowCount - 1
                txtTotalInvestment.Text = Val(txtTotalInvestment.Text) + Val(sprInvestmentDetails_Sheet1.Cells(rowCtr, 2).Value)
                txtTotalExemption.Text = Val(txtTotalExemption.Text) + Val(sprInvestmentDetails_Sheet1.Cells(rowCtr, 3).Value)
            Next rowCtr
        ElseIf BriteRexMain.activeSpread.Name = "sprDeemedCapitalGain" Then
            BriteRexMain.DeleteRows(BriteRexMain.activeSpread)
            DeemedTotal()
        Else
            BriteRexMain.DeleteRows(BriteRexMain.activeSpread)
        End If
    End Sub

    ''' <summary>
    ''' Deletes the given asset number's rows in TableName for the current assessee and AY. It then
    ''' lowers every higher AssetNo by one so that the numbers keep matching grid positions:
    ''' deleting 3 turns 4 into 3 and 5 into 4. The two branches differ only in the bracket quoting
    ''' of the table name in the UPDATE.
    ''' </summary>
    Private Sub DeleteAndSetNewAssetNo(ByVal TableName As String, ByVal CGAssetNO As Integer)
        Dim FldName As String = "AssetNo"

        If Not BriteRexMain.blnIsMySql Then
            BriteRexMain.StrSql = "DELETE FROM " & TableName & " WHERE AssesseeNo = " & BriteRexMain.intAssesseeNo.ToString & " AND AY = '" & BriteRexMain.strAY & "' AND " & FldName & " = " & CGAssetNO.ToString & ""
            Connect.RunSql(BriteRexMain.StrSql)

            BriteRexMain.StrSql = "UPDATE [" & TableName & "] SET " & FldName & "=" & FldName & "- 1  WHERE AssesseeNo = " & BriteRexMain.intAssesseeNo.ToString & " AND AY = '" & BriteRexMain.strAY & "' AND " & FldName & " > " & CGAssetNO.ToString & ""
            Connect.RunSql(BriteRexMain.StrSql)
        Else
            FldName = "AssetNo"
            BriteRexMain.StrSql = "DELETE FROM " & TableName & " WHERE AssesseeNo = " & BriteRexMain.intAssesseeNo.ToString & " AND AY = '" & BriteRexMain.strAY & "' AND " & FldName & " = " & CGAssetNO.ToString & ""
            Connect.RunSql(BriteRexMain.StrSql)

            BriteRexMain.StrSql = "UPDATE " & TableName & " SET " & FldName & "=" & FldName & "- 1  WHERE AssesseeNo = " & BriteRexMain.intAssesseeNo.ToString & " AND AY = '" & BriteRexMain.strAY & "' AND " & FldName & " > " & CGAssetNO.ToString & ""
            Connect.RunSql(BriteRexMain.StrSql)
        End If

    End Sub

    ''' <summary>
    ''' Toggles the grbCrtl navigation panel. Hiding it also clears blnCntrl, and showing it resizes
    ''' it to 955 by 42.
    ''' </summary>
    Private Sub picNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picNext.Click
        If grbCrtl.Visible = True Then
            grbCrtl.Visible = False
            blnCntrl = False
        Else
            grbCrtl.Visible = True
            grbCrtl.Size = New Point(955, 42)
        End If
    End Sub

    ''' <summary>
    ''' blnCntrl is set before TsbNext_Click runs, so that call sees it. The house property form is
    ''' then shown and this form hidden.
    ''' </summary>
    Private Sub btnHP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHP.Click
        blnCntrl = True
        TsbNext_Click(sender, e)
        frmHouseProperty.Show()
        frmHouseProperty.BringToFront()
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' Same sequence as the house property button, leading to the other-source form.
    ''' </summary>
    Private Sub btnOS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOS.Click
        blnCntrl = True
        TsbNext_Click(sender, e)
        frmOtherSource.Show()
        frmOtherSource.BringToFront()
        Me.Visible = False

    End Sub

    ''' <summary>
    ''' Same sequence, leading to the salary form.
    ''' </summary>
    Private Sub btnSalary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalary.Click
        blnCntrl = True
        TsbNext_Click(sender, e)
        frmSalary.Show()
        frmSalary.BringToFront()
        Me.Visible = False

    End Sub

    ''' <summary>
    ''' Same sequence, but the deduction form's own TsbNext_Click is also run after it is brought
    ''' forward.
    ''' </summary>
    Private Sub btnTaxDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTaxDetails.Click
        blnCntrl = True
        TsbNext_Click(sender, e)
        frmDeduction.Show()
        frmDeduction.BringToFront()
        frmDeduction.TsbNext_Click(sender, e)
        Me.Visible = False
    End Sub


End Class
