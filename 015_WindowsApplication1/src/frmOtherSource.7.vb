' Fills the other-sources income form for the current assessee and assessment year when it loads.
' Several parts of the layout depend on the year, which is compared as a string against values
' such as "2022-23". The code first appends customized names to the nature-of-income combo, then
' rebuilds each saved income row, giving each row cell types chosen by its income source. It then
' loads the minor-income grid, the relative-income boxes and the common-expenses grid with its
' total, and finally recalculates taxable income. Any runtime error goes to one handler, which
' logs and reports it and leaves the rest of the form unfilled.
Imports System
Imports FarPoint.Win.Spread     'FarPoint Vb
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmOtherSource
    Inherits System.Windows.Forms.Form

    Private Sub frmOtherSource_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' From here on, any runtime error jumps to the handler at the end, so every step after the
        ' failing one is skipped and the form can stay partly loaded.
        On Error GoTo err_frmOtherSource_Load

        Call DefaultSetting()
        blnMinor = False

        ' The year strings share one "YYYY-YY" shape, so string comparison orders them by year:
        ' "2027-28" >= "2027-28" is true, while "2026-27" is false because '6' sorts before '7'.
        If BriteRexMain.strAY >= "2027-28" Then
            Me.sprOthIncome_Sheet1.Columns(4).Label = "Expenses/Exempt Income Description"

        Else
            Me.sprOthIncome_Sheet1.Columns(4).Label = "Expenses Description"
        End If


        ' The exempt-list checkbox shows only from 2026-27; later steps also load exempt
        ' sub-categories only from that year.
        If BriteRexMain.strAY >= "2026-27" Then
            Me.chkExemptList.Visible = True
        Else
            Me.chkExemptList.Visible = False
        End If

        If BriteRexMain.strAY >= "2022-23" Then
            Dim objNewRegimeInc As New clsNewRegimeInc
            ' Val turns a blank or non-numeric text box into 0, so MatchIncome still gets two
            ' numbers before any income has been computed.
            Call objNewRegimeInc.MatchIncome(Val(txtOthIncTotalTaxableIncome.Text), Val(txtNewTaxRegime.Text))
            Call objNewRegimeInc.VisibleNewRegimeText("OS")

            ' AssetToSpouce etc. are only for Old regime.
            Me.txtSpouceIncome.ReadOnly = True
            Me.txtAssetToSpouce.ReadOnly = True
            Me.txtAssetToSunsWife.ReadOnly = True
        End If

        ' Both grids get the same alternating row shading before rows are filled.
        Call SetSpreadAlternatingRowColor(Me.sprOthIncome.ActiveSheet)
        Call SetSpreadAlternatingRowColor(Me.sprMinorIncome.ActiveSheet)

        blnBack = False
        blnNext = False
        blnCntrl = False

        ' Both list-building calls run before column 0's cell type is read below, so whatever list
        ' they leave on the column is kept and the customized names are appended after it.
        Call OSNatureOfIncomeList()

        Call ListOfExemptedItem()

        ' Add few more Autholisted items in OtherSource Income....
        Dim ocboNOI As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        ' The instance created on the line above is discarded; from here on the variable refers to
        ' the column's own cell type object.
        ocboNOI = Me.sprOthIncome.ActiveSheet.Columns(0).CellType

        System.Windows.Forms.Application.DoEvents()
        Dim oTbl As DataTable
        ' Names saved by the user under the OS description come back sorted and are offered as
        ' extra sources.
        StrSql = "select col1 from customize where Description='OS'order by col1"

        oTbl = GetTable(StrSql)
        Dim oclast(ocboNOI.Items.Length) As String
        oclast = ocboNOI.Items
        ' The array grows to the old length plus the number of saved names. For example, 20
        ' built-in items and 3 names give 23 slots, and indices 20 to 22 take table rows 0 to 2.
        ' With no saved names the size is unchanged and the loop below runs zero times.
        ReDim Preserve oclast(ocboNOI.Items.Length + oTbl.Rows.Count - 1)
        For i1 As Short = ocboNOI.Items.Length To ocboNOI.Items.Length + oTbl.Rows.Count - 1
            oclast(i1) = oTbl.Rows(i1 - ocboNOI.Items.Length)(0).ToString
        Next
        ocboNOI.Items = oclast
        ' Editable lets the user type a source that is in neither list.
        ocboNOI.Editable = True
        Me.sprOthIncome.ActiveSheet.Columns(0).CellType = ocboNOI

        ' btnButton is one form-level ButtonCellType shared by every income row that gets a button
        ' in column 1, so its colour and text apply to all of them.
        btnButton.ButtonColor = Color.FromArgb(236, 229, 155)
        btnButton.TextOrientation = FarPoint.Win.TextOrientation.AllcharactersRotated

        Dim oTb As DataTable
        ' Only the assessee's own rows (MinorNo '0') are read, ordered by SrNo so the grid keeps
        ' the saved serial order.
        StrSql = "select * from OthIncome where AssesseeNo='" & intAssesseeNo.ToString() & "'  and AY='" & strAY.ToString & "' and MinorNo='0' order by SrNo"
        oTb = GetTable(StrSql)
        If oTb.Rows.Count > 0 Then
            '***** To show Date Range **************************************
            btnButton.Text = "..."
            ' The grid only ever grows here; extra existing rows are left in place.
            If Me.sprOthIncome.ActiveSheet.Rows.Count < oTb.Rows.Count Then Me.sprOthIncome.ActiveSheet.Rows.Add(Me.sprOthIncome.ActiveSheet.Rows.Count, oTb.Rows.Count - Me.sprOthIncome.ActiveSheet.Rows.Count)
            For i As Int16 = 0 To oTb.Rows.Count - 1
                Me.sprOthIncome.ActiveSheet.Cells(i, 0).Text = oTb.Rows(i)("strOthIncomeSource").ToString()
                ' Select Case uses the first Case whose text matches. The chosen branch decides
                ' the buttons and cell types in columns 1 and 6 and whether the amount goes in
                ' through Val, which stores a number and yields 0 for unreadable text, or as the
                ' raw stored string.
                Select Case oTb.Rows(i)("strOthIncomeSource").ToString ' **** Select Source of Othe Income as different Nature of income 
                    Case "Accrued Interest on NSC" ' **** Nature of income 3 ****
                        Me.sprOthIncome.ActiveSheet.Cells(i, 2).Value = Val(oTb.Rows(i)("OthIncome").ToString())
                        Me.sprOthIncome.ActiveSheet.Cells(i, 1).CellType = btnButton
                        ' A new checkbox type is made for each row, and the box is ticked only
                        ' when the stored text is exactly "True".
                        chkcheck = New CheckBoxCellType
                        chkcheck.Caption = "Seperate Annexure for AINSC"
                        If oTb.Rows(i)("OthIncOthInfo").ToString = "True" Then
                            Me.sprOthIncome.ActiveSheet.Cells(i, 6).CellType = chkcheck
                            Me.sprOthIncome.ActiveSheet.Cells(i, 6).Value = True
                        Else
                            Me.sprOthIncome.ActiveSheet.Cells(i, 6).CellType = chkcheck
                            Me.sprOthIncome.ActiveSheet.Cells(i, 6).Value = False
                        End If

                    Case "Interest on Kisan Vikas Patras", "Interest on Fixed(Term) Deposites" ' **** Nature of income 5 ****
                        Me.sprOthIncome.ActiveSheet.Cells(i, 2).Value = Val(oTb.Rows(i)("OthIncome").ToString())
                        Me.sprOthIncome.ActiveSheet.Cells(i, 2).Text = Val(oTb.Rows(i)("OthIncome").ToString())
                        Me.sprOthIncome.ActiveSheet.Cells(i, 1).CellType = btnButton
                        Me.sprOthIncome.ActiveSheet.Cells(i, 6).Text = oTb.Rows(i)("OthIncOthInfo").ToString()

                    Case "Post Office Interest"
                        Me.sprOthIncome.ActiveSheet.Cells(i, 2).Value = Val(oTb.Rows(i)("OthIncome").ToString())
                        Me.sprOthIncome.ActiveSheet.Cells(i, 2).Text = Val(oTb.Rows(i)("OthIncome").ToString())
                        Me.sprOthIncome.ActiveSheet.Cells(i, 1).CellType = btnButton
                        ' The tag comes from the OthIncomeSource column, not strOthIncomeSource,
                        ' and is converted to a number with Val.
                        Me.sprOthIncome.ActiveSheet.Cells(i, 1).Tag = Val(oTb.Rows(i)("OthIncomeSource").ToString())

                        Me.sprOthIncome.ActiveSheet.Cells(i, 6).Text = oTb.Rows(i)("OthIncOthInfo").ToString()
                        chkcheck = New CheckBoxCellType
                        chkcheck.Caption = "Being Time Deposite"
                        If oTb.Rows(i)("OthIncOthInfo").ToString = "True" Then
                            Me.sprOthIncome.ActiveSheet.Cells(i, 6).CellType = chkcheck
                            Me.sprOthIncome.ActiveSheet.Cells(i, 6).Value = True
                        Else
                            Me.sprOthIncome.ActiveSheet.Cells(i, 6).CellType = chkcheck
                            Me.sprOthIncome.ActiveSheet.Cells(i, 6).Value = False
                        End If

                        ' **** Change Nature Of Income due to Union Budget 2017.... ****
                    Case "Voluntary Contributions/Donation for the Corpus"
                        ' From 2017-18 this source keeps its raw amount text and extra info and
                        ' gets no button; earlier years get the button instead.
                        If BriteRexMain.strAY >= "2017-18" Then
                            Me.sprOthIncome.ActiveSheet.Cells(i, 2).Value = oTb.Rows(i)("OthIncome").ToString()
                            Me.sprOthIncome.ActiveSheet.Cells(i, 6).Text = oTb.Rows(i)("OthIncOthInfo").ToString()
                        Else
                            Me.sprOthIncome.ActiveSheet.Cells(i, 2).Value = Val(oTb.Rows(i)("OthIncome").ToString())
                            Me.sprOthIncome.ActiveSheet.Cells(i, 1).CellType = btnButton
                        End If

                    Case "Retirement benefit in a notified country u/s 89A"
                        Me.sprOthIncome.ActiveSheet.Cells(i, 1).CellType = btnButton
                        Me.sprOthIncome.ActiveSheet.Cells(i, 2).Value = Val(oTb.Rows(i)("OthIncome").ToString())
                    Case "Immovable property received for inadequate consideration", "Money or Property Received for Inadequate / Without Consideration sec.56(2)(x)" ' 2024-25
                        Me.sprOthIncome.ActiveSheet.Cells(i, 1).CellType = btnButton
                        Me.sprOthIncome.ActiveSheet.Cells(i, 2).Value = Val(oTb.Rows(i)("OthIncome").ToString())
                    Case "Deemed Income u/s 115BBE"
                        ' Each row gets its own combo listing six sections. The saved text is set
                        ' after the cell type so that it shows as the combo's selection.
                        Dim cboNature As New FarPoint.Win.Spread.CellType.ComboBoxCellType
                        cboNature.ListWidth = 0
                        Dim console6() As String = {"Cash credits u/s 68", "Unexplained investments u/s 69", "Unexplained money etc. u/s 69A", "Undisclosed investments etc. u/s 69B", "Unexplained expenditurte etc. u/s 69C", "Amount borrowed or repaid on hundi u/s 69D"}
                        cboNature.Items = console6
                        Me.sprOthIncome.ActiveSheet.Cells(i, 2).Value = Val(oTb.Rows(i)("OthIncome").ToString())
                        Me.sprOthIncome.ActiveSheet.Cells(i, 6).CellType = cboNature
                        Me.sprOthIncome.ActiveSheet.Cells(i, 6).Text = oTb.Rows(i)("OthIncOthInfo").ToString()

                    Case "Winnings from Lotteries, Card Games, Gambling, etc."
                        ' For lottery winnings the date range is loaded only from 2019-20.
                        If BriteRexMain.strAY >= "2019-20" Then
                            Call GetDateRange(Me.sprOthIncome.ActiveSheet, i)
                        End If
                        Me.sprOthIncome.ActiveSheet.Cells(i, 2).Value = oTb.Rows(i)("OthIncome").ToString()
                        Me.sprOthIncome.ActiveSheet.Cells(i, 6).Text = oTb.Rows(i)("OthIncOthInfo").ToString()

                    Case "Tax on Dividend of an Indian Company from specified foreign Company-115BBD", "Dividends in case of non-residents u/s 115A(1)(a)(i)", "Dividend in the case of non-resident received from a unit in an International Financial Services Centre u/s 115A(1)(a)(A)", "Income (being dividend) received by an FII in respect of securities (other than units referred to in section 115AB) u/s 115AD(1)(i)", "Income by way of Dividend on GDRs purchased in foreign currency - non-resident u/s 115AC(1)(b)", "Dividend Income from GDR purchased in foreign currency-resident u/s 115ACA(1)(a)", "Winnings from Races including Horse Races"
                        ' For these dividend and race sources the date range is loaded in every
                        ' year.
                        Call GetDateRange(Me.sprOthIncome.ActiveSheet, i)

                        Me.sprOthIncome.ActiveSheet.Cells(i, 2).Value = oTb.Rows(i)("OthIncome").ToString()
                        Me.sprOthIncome.ActiveSheet.Cells(i, 6).Text = oTb.Rows(i)("OthIncOthInfo").ToString()
                    ' **** Nature Of Income Changed As per latest return form 2016-17 ****
                    Case "Money Or Property Received for Inadequate / Without Consideration sec.56(2)(x)" ' **** Nature of income 13 ****
                        If BriteRexMain.strAY >= "2019-20" Then
                            Call GetDateRange(Me.sprOthIncome.ActiveSheet, i)
                        End If
                        Me.sprOthIncome.ActiveSheet.Cells(i, 2).Value = oTb.Rows(i)("OthIncome").ToString()
                        Me.sprOthIncome.ActiveSheet.Cells(i, 6).Text = oTb.Rows(i)("OthIncOthInfo").ToString()

                        ' **** Nature Of Income Changed as per the latest return form ****
                    Case "Dividend", "Dividend income u/s 2(22)(f)" ' **** Nature of income 16 ****
                        ' The dividend button in column 1 appears only from 2021-22.
                        If BriteRexMain.strAY >= "2021-22" Then
                            Me.sprOthIncome.ActiveSheet.Cells(i, 1).CellType = btnButton
                        End If
                        Me.sprOthIncome.ActiveSheet.Cells(i, 2).Value = oTb.Rows(i)("OthIncome").ToString()
                        Me.sprOthIncome.ActiveSheet.Cells(i, 6).Text = oTb.Rows(i)("OthIncOthInfo").ToString()
                    Case "Dividend Income from Domestic Company u/s115BBDA"
                        ' The 115BBDA dividend button appears only from 2025-26.
                        If BriteRexMain.strAY >= "2025-26" Then
                            Me.sprOthIncome.ActiveSheet.Cells(i, 1).CellType = btnButton
                        End If
                        Me.sprOthIncome.ActiveSheet.Cells(i, 2).Value = oTb.Rows(i)("OthIncome").ToString()
                        Me.sprOthIncome.ActiveSheet.Cells(i, 6).Text = oTb.Rows(i)("OthIncOthInfo").ToString()

                    ' These three sources set nothing in columns 1, 2 or 6, so their amount and
                    ' extra-info cells are not filled from the table; columns 3 to 5 below still
                    ' are.
                    Case "Income Chargeable to special rates in India as per DTAA", "Income claimed as not chargeable to tax as per DTAA", "Income Claimed Exempt u/s 10" ' **** Nature of income 8 ****

                    Case Else ' **** Nature of income 1 = OTHER ****
                        ' An unrecognised source, including a customized one, has column 1 locked,
                        ' so it has no detail button.
                        Me.sprOthIncome.ActiveSheet.Cells(i, 1).Locked = True
                        Me.sprOthIncome.ActiveSheet.Cells(i, 2).Value = oTb.Rows(i)("OthIncome").ToString()
                        Me.sprOthIncome.ActiveSheet.Cells(i, 6).Text = oTb.Rows(i)("OthIncOthInfo").ToString()
                End Select

                ' Every row, whatever its source, gets its expenses, expense description and
                ' taxable amount.
                Me.sprOthIncome.ActiveSheet.Cells(i, 3).Value = oTb.Rows(i)("OthIncExpenses").ToString()
                Me.sprOthIncome.ActiveSheet.Cells(i, 4).Text = oTb.Rows(i)("OthIncExpensesDesc").ToString()
                Me.sprOthIncome.ActiveSheet.Cells(i, 5).Value = oTb.Rows(i)("OthIncTaxable").ToString()

                '2021-22 --> Family pension expenditure is changed from 1/3rd to Actual 30% to 15000/-
                If BriteRexMain.strAY >= "2021-22" And oTb.Rows(i)("strOthIncomeSource").ToString = "Family Pension" Then
                    Call ChangeOtherIncomeDetails(i, 2)
                End If

                '2026=27 --> In exempt Income - Exempt Category and it's Investment Details load
                If BriteRexMain.strAY >= "2026-27" And oTb.Rows(i)("strOthIncomeSource").ToString.StartsWith("Exempt") Then
                    Call LoadExemptSubCategory(Me.sprOthIncome.ActiveSheet, i, Me.sprOthIncome.ActiveSheet.Cells(i, 0).Text)
                End If
            Next
        End If

        ' DoEvents lets pending window messages run between the database reads, so the form can
        ' repaint.
        System.Windows.Forms.Application.DoEvents()
        '**** Assessee minor's income ****
        StrSql = "select * from OthPersonIncome where AssesseeNo='" & intAssesseeNo.ToString() & "'  and AY='" & strAY.ToString & "'"
        oTb = New DataTable
        oTb = GetTable(StrSql)
        If oTb.Rows.Count > 0 Then

            If Me.sprMinorIncome.ActiveSheet.Rows.Count < oTb.Rows.Count Then Me.sprMinorIncome.ActiveSheet.Rows.Add(Me.sprMinorIncome.ActiveSheet.Rows.Count + 1, oTb.Rows.Count - Me.sprMinorIncome.ActiveSheet.Rows.Count)
            For i As Int16 = 0 To oTb.Rows.Count - 1
                Me.sprMinorIncome.ActiveSheet.Cells(i, 0).Text = oTb.Rows(i)("MinorName").ToString()
                Me.sprMinorIncome.ActiveSheet.Cells(i, 1).Text = oTb.Rows(i)("MinorPan").ToString()
                Me.sprMinorIncome.ActiveSheet.Cells(i, 2).Text = oTb.Rows(i)("MinorAadhar").ToString()
                Me.sprMinorIncome.ActiveSheet.Cells(i, 3).Text = oTb.Rows(i)("Relation").ToString()
                Me.sprMinorIncome.ActiveSheet.Cells(i, 4).Text = oTb.Rows(i)("NatureOfIncome").ToString()
                Me.sprMinorIncome.ActiveSheet.Cells(i, 6).Text = oTb.Rows(i)("BankSavingInt80TTA").ToString()
                Me.sprMinorIncome.ActiveSheet.Cells(i, 7).Text = oTb.Rows(i)("Dividend115BBDA").ToString()
                ' Each minor row gets a new button type whose caption is its own income amount.
                ' This also repoints the form-level btnButton, so after the loop it refers to the
                ' last minor row's button.
                btnButton = New FarPoint.Win.Spread.CellType.ButtonCellType
                btnButton.Text = Val(oTb.Rows(i)("Income").ToString())
                Me.sprMinorIncome.ActiveSheet.Cells(i, 5).CellType = btnButton
            Next
        End If

        ' Only the first returned row is used for the spouse and relative figures.
        StrSql = "select SpouceIncome,AssetToSpouce,AssetToSunsWife,ChkOSSOI from OthIncOfRelative where AssesseeNo='" & intAssesseeNo.ToString() & "'  and AY='" & strAY.ToString & "'"
        oTb = New DataTable
        oTb = GetTable(StrSql)
        If oTb.Rows.Count > 0 Then ' **** Income of husband/wife ****
            Me.txtSpouceIncome.Text = Val(oTb.Rows(0)("SpouceIncome").ToString())
            Me.txtAssetToSpouce.Text = Val(oTb.Rows(0)("AssetToSpouce").ToString())
            Me.txtAssetToSunsWife.Text = Val(oTb.Rows(0)("AssetToSunsWife").ToString())
            ' The checkbox is ticked only when the stored value is exactly "Yes".
            Me.ChkOSSOI.Checked = IIf(oTb.Rows(0)("ChkOSSOI").ToString = "Yes", True, False)
        End If

        StrSql = "select ExpenseDescription,Amount from OthIncomeCommonExpenses where AssesseeNo='" & intAssesseeNo.ToString() & "'  and AY='" & strAY.ToString & "'"
        oTb = New DataTable
        oTb = GetTable(StrSql)
        If oTb.Rows.Count > 0 Then  ' **** Common expenses ****
            Dim dblComExp As Double = 0
            If oTb.Rows.Count > Me.sprOthIncomeCommonExpences.ActiveSheet.Rows.Count Then
                ' Rows are inserted at index 1 when the grid has one row; otherwise IIf yields
                ' Nothing, which converts to index 0.
                Me.sprOthIncomeCommonExpences.ActiveSheet.Rows.Add(IIf(Me.sprOthIncomeCommonExpences.ActiveSheet.Rows.Count = 1, 1, Nothing), oTb.Rows.Count - Me.sprOthIncomeCommonExpences.ActiveSheet.Rows.Count)
            End If
            For i As Int16 = 0 To oTb.Rows.Count - 1
                Me.sprOthIncomeCommonExpences.ActiveSheet.Cells(i, 0).Text = oTb.Rows(i)("ExpenseDescription").ToString()
                Me.sprOthIncomeCommonExpences.ActiveSheet.Cells(i, 1).Text = Val(oTb.Rows(i)("Amount").ToString())
                ' The amounts are summed as they are shown. For example, 1000 and 500 put 1500 in
                ' the common-expenses total box.
                dblComExp = dblComExp + Val(oTb.Rows(i)("Amount").ToString())
            Next
            Me.txtOthIncomeCommonExpences.Text = dblComExp
        End If

        ' Only the last table read is disposed; each earlier reference was replaced by a new
        ' table.
        oTb.Dispose()

        ' **** Calculating Gross Total Income ****
        Call CalcTaxableIncome()

        ' With rows filled from the top, the non-empty count is the index of the first blank row.
        ' For example, 4 loaded rows put the cursor at row 4, column 0, ready for the next entry.
        Me.sprOthIncome.ActiveSheet.SetActiveCell(Me.sprOthIncome.ActiveSheet.NonEmptyRowCount, 0)

' Normal completion and the error path both leave through this label.
Exit_frmOtherSource_Load:
        Exit Sub
err_frmOtherSource_Load:
        Call LogError("frmOtherSource - frmOtherSource_Load")
        Call ReportErrors()
        ' Resume clears the error state before the sub exits, so later error handling in the form
        ' starts clean.
        Resume Exit_frmOtherSource_Load

    End Sub

End Class
