' Fills the ITR1 form's grids from stored data for the current assessee (intAssesseeNo) and
' assessment year (strAY): tax payments come from three tables, and donations are sorted into four
' 80G grids by donation name. Each filler keeps its own write index and adds one grid row whenever
' that index reaches the sheet's RowCount. When the rows are written, it calls the grid's Change
' handler directly so that anything those handlers work out from the cells is refreshed. The fill
' button clears the form, refills it, puts back the acknowledgement number and date, and labels
' the form's source. Two smaller helpers write validation messages and set notes on deduction
' rows.
Partial Public Class frmITR1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes strText into column 0 of row IntRowNum on the validation sheet. The sheet only grows
    ''' once it already has 50 or more rows, and then by one row per call whatever IntRowNum is.
    ''' Below 50 rows the caller must pass an index that already exists. For example, with RowCount
    ''' 50 and IntRowNum 50, RowCount becomes 51 and row 50 can be written.
    ''' </summary>
    Private Sub WriteErrorFile(ByVal IntRowNum As Int32, ByVal strText As String)
        ' The empty branch is deliberate: no rows are added while the sheet has fewer than 50.
        If sprValidation_Sheet1.RowCount < 50 Then
        Else
            sprValidation_Sheet1.RowCount += 1
        End If
        sprValidation_Sheet1.Cells(IntRowNum, 0).Text = strText
    End Sub

#Region "Sprade Events"

    ''' <summary>
    ''' Runs when a combo in sprDeduction closes. It reads the section code from column 0 of the
    ''' edited row and sets the note on column 1 of the same row. 80D, 80DD, 80DDB and 80U also pass
    ''' the code, row and sheet to Set80ComboCellTypeText. 80CCG and the two 80CCD codes only get a
    ''' note.
    ''' </summary>
    Private Sub sprDeduction_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDeduction.ComboCloseUp
        Select Case sprDeduction_Sheet1.Cells(e.Row, 0).Text
            Case "80CCG"
                sprDeduction_Sheet1.Cells(e.Row, 1).Note = "80CCG Deduction. Enter Deduction Amount, do not enter Investment Amount"
            Case "80D"
                sprDeduction_Sheet1.Cells(e.Row, 1).Note = "1. Individual = Maximum Rs. 15,000/-(Sr Citizen Rs 20,000/-)      2. Individual + Parents = Maximum Rs. 30,000/-      3. Individual + Parents(Sr Citizen) = Maximum Rs. 35,000/-        4. Individual(Sr Citizen) + Parents(Sr Citizen) = Maximum Rs. 40,000/-"
                Call Set80ComboCellTypeText("80D", e.Row, sprDeduction_Sheet1)
            Case "80DD"
                sprDeduction_Sheet1.Cells(e.Row, 1).Note = "Maximum eligible amount is 50000. for Severe Desability, it is 100000"
                Call Set80ComboCellTypeText("80DD", e.Row, sprDeduction_Sheet1)
            Case "80DDB"
                sprDeduction_Sheet1.Cells(e.Row, 1).Note = "Maximum eligible amount is 40000. for Severe Desability, it is 60000"
                Call Set80ComboCellTypeText("80DDB", e.Row, sprDeduction_Sheet1)
            Case "80CCDEmployeeOrSE"
                sprDeduction_Sheet1.Cells(e.Row, 1).Note = "Employees/Self Employed Contribution"
            Case "80CCDEmployer"
                sprDeduction_Sheet1.Cells(e.Row, 1).Note = "Employers Contribution"
            Case "80U"
                sprDeduction_Sheet1.Cells(e.Row, 1).Note = "Maximum eligible amount is 50000. for Severe Desability, it is 100000"
                Call Set80ComboCellTypeText("80U", e.Row, sprDeduction_Sheet1)
            ' Any code not listed clears the note, so a note from an earlier choice on the row
            ' does not stay behind.
            Case Else
                sprDeduction_Sheet1.Cells(e.Row, 1).Note = ""
        End Select
    End Sub

#End Region

#Region "Pick From Computation"

    ''' <summary>
    ''' Appends rows to sprTxPayment from advance-tax challans, then SA tax paid before filing, then
    ''' SATax. One shared index, ICount, is used for all three, so the sources follow one another
    ''' without gaps. If an error occurs, it is logged and reported and the sub exits, and rows
    ''' already written stay in the grid.
    ''' </summary>
    Private Sub FillAdvanceSATaxDetails()
        On Error GoTo Err_Handler
        Dim DtAdvSATax As New DataTable, DblAmount As Double, I As Integer, ICount As Integer
        ' The query is built by joining text: the assessee number is inserted bare and the AY is
        ' inserted inside quotes.
        strsql = "Select * from AdvTaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        DtAdvSATax = GetTable(strsql)
        ICount = 0
        For I = 0 To DtAdvSATax.Rows.Count - 1
            ' Each pass adds at most one row, which is enough because ICount grows by at most one
            ' per pass.
            If ICount >= sprTxPayment_Sheet1.RowCount Then sprTxPayment_Sheet1.RowCount += 1
            ' A DBNull amount counts as 0. Val reads only the leading numeric part of the text,
            ' and text that is not numeric gives 0.
            DblAmount = IIf(IsDBNull(DtAdvSATax.Rows(I)("ChallanAmount")), 0, Val(DtAdvSATax.Rows(I)("ChallanAmount")))
            ' Advance-tax rows with a zero amount are skipped and do not use up an index. For
            ' example, amounts 5000, 0 and 2000 fill grid rows 0 and 1.
            If DblAmount <> 0 Then
                sprTxPayment_Sheet1.Cells(ICount, 0).Text = "Advance Tax"
                sprTxPayment_Sheet1.Cells(ICount, 1).Text = DtAdvSATax.Rows(I)("BSRCode").ToString
                sprTxPayment_Sheet1.Cells(ICount, 2).Text = DtAdvSATax.Rows(I)("ChallanDate").ToString
                sprTxPayment_Sheet1.Cells(ICount, 3).Text = DtAdvSATax.Rows(I)("ChallanNo").ToString
                sprTxPayment_Sheet1.Cells(ICount, 4).Value = Val(DtAdvSATax.Rows(I)("ChallanAmount").ToString)
                ICount = ICount + 1
            End If
        Next
        'Self Assessment Tax Paid before filing the return
        strsql = "Select * FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
        DtAdvSATax = GetTable(strsql)
        ' Unlike the advance-tax loop, this loop and the SATax loop write every row, including
        ' zero amounts, and label each one "SA Tax".
        For I = 0 To DtAdvSATax.Rows.Count - 1
            If ICount >= sprTxPayment_Sheet1.RowCount Then sprTxPayment_Sheet1.RowCount += 1
            sprTxPayment_Sheet1.Cells(ICount, 0).Text = "SA Tax"
            sprTxPayment_Sheet1.Cells(ICount, 1).Text = DtAdvSATax.Rows(I)("BSRCode").ToString
            sprTxPayment_Sheet1.Cells(ICount, 2).Text = DtAdvSATax.Rows(I)("DateOfPayment").ToString
            sprTxPayment_Sheet1.Cells(ICount, 3).Text = DtAdvSATax.Rows(I)("ChallanSrNo").ToString
            sprTxPayment_Sheet1.Cells(ICount, 4).Value = Val(DtAdvSATax.Rows(I)("Amount").ToString)
            ICount = ICount + 1
        Next
        'Self Assessment Tax Details
        strsql = "Select * from SATax where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        DtAdvSATax = GetTable(strsql)
        For I = 0 To DtAdvSATax.Rows.Count - 1
            If ICount >= sprTxPayment_Sheet1.RowCount Then sprTxPayment_Sheet1.RowCount += 1
            sprTxPayment_Sheet1.Cells(ICount, 0).Text = "SA Tax"
            sprTxPayment_Sheet1.Cells(ICount, 1).Text = DtAdvSATax.Rows(I)("BSRCode").ToString
            sprTxPayment_Sheet1.Cells(ICount, 2).Text = DtAdvSATax.Rows(I)("DateOfPayment").ToString
            sprTxPayment_Sheet1.Cells(ICount, 3).Text = DtAdvSATax.Rows(I)("ChallanSrNo").ToString
            sprTxPayment_Sheet1.Cells(ICount, 4).Value = Val(DtAdvSATax.Rows(I)("Amount").ToString)
            ICount = ICount + 1
        Next
        ' Calls the change handler by hand with a new SpreadView over sprTxPayment and cell (0,0),
        ' as if the user had edited that cell, so that values depending on the payment rows are
        ' brought up to date.
        sprTxPayment_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTxPayment), 0, 0))

Exit_Handler:
        Exit Sub
Err_Handler:
        ' The log label names FillAdvanceTax, which is the text searched for in error logs from
        ' this sub.
        ClsError.LogError("frmITR1 - FillAdvanceTax()")
        ClsError.ReportErrors()
        Resume Exit_Handler
    End Sub

    ''' <summary>
    ''' Sends each Donation row for the assessee and AY to a grid chosen by an exact match on
    ''' strDonation. The long list of funds goes to 80GA, four named funds go to 80GB, the 100%
    ''' qualifying text goes to 80GC, and the 50% qualifying text goes to 80GD. A name in none of
    ''' the lists is dropped. Each grid has its own counter, so rows in each grid start at 0
    ''' whatever order the source rows come in.
    ''' </summary>
    Private Sub FillDonations()
        Dim DtTemp As New DataTable
        Dim I As Integer, ICountNCF As Integer = 0, ICountOTHINST As Integer = 0, ICount80G As Integer = 0, ICount100PcLimit As Integer = 0
        Dim StrDonation As String
        strsql = "select * from Donation where AssesseeNo=" & _
            intAssesseeNo.ToString & " and AY='" & strAY & "'"
        DtTemp = GetTable(strsql)
        ' The guard only skips the loop; the change handlers below still run when no donations are
        ' found.
        If DtTemp.Rows.Count > 0 Then
            For I = 0 To DtTemp.Rows.Count - 1
                StrDonation = DtTemp.Rows(I)("strDonation").ToString
                Select Case StrDonation
                    Case "National Defence Fund", "Maharashtra Chief Minister's Relief Fund", "Prime Minister's National Relief Fund", "Prime Minister's Armenia Earthquake Relief Fund", "National Foundation for Communal Harmony", "Approved University or Educational Institution of National Eminence", "Africa (Public Contribution-India) Fund", "Donations having no monitory ceiling", "Chief Minister Relief Fund", "Clean Ganga Fund", "", "National Children's Fund", "Zila Saksharta Samiti", "National Blood Transfusion Council and State Council for Blood Transfusion", "State Govt for the Medical Relief to the poor", "Central Welfare Fund of the Air Force", "Central Welfare Fund of the Indian Naval Benevolent", "Central Welfare Fund of the Army", "Andhra Pradesh Chief Minister Cyclone Relief Fund", "National Illness Assistance Fund", "Lieutenant Govt Relief Fund", "National Sport Fund", "National Cultural Fund", "Technology Development and Application Fund", "Swachh Bharat Kosh", "National fund for control of Drug Abuse"
                        If ICountNCF >= spr80GA_Sheet1.RowCount Then
                            spr80GA_Sheet1.RowCount += 1
                        End If
                        spr80GA_Sheet1.Cells(ICountNCF, 0).Text = DtTemp.Rows(I)("DonationFor").ToString
                        spr80GA_Sheet1.Cells(ICountNCF, 1).Text = DtTemp.Rows(I)("Address1").ToString
                        spr80GA_Sheet1.Cells(ICountNCF, 2).Text = DtTemp.Rows(I)("City").ToString
                        spr80GA_Sheet1.Cells(ICountNCF, 3).Text = DtTemp.Rows(I)("State").ToString
                        spr80GA_Sheet1.Cells(ICountNCF, 4).Text = DtTemp.Rows(I)("PinCode").ToString
                        spr80GA_Sheet1.Cells(ICountNCF, 5).Text = DtTemp.Rows(I)("PAN").ToString
                        ' ToString turns a DBNull amount into empty text, which Val reads as 0.
                        ' The deductible amount on the next line is set to 0 explicitly when it is
                        ' DBNull.
                        spr80GA_Sheet1.Cells(ICountNCF, 6).Value = Val(DtTemp.Rows(I)("DonationAmt").ToString)
                        spr80GA_Sheet1.Cells(ICountNCF, 7).Value = Val(IIf(IsDBNull(DtTemp.Rows(I)("DonationDeductibleAmt")), 0, DtTemp.Rows(I)("DonationDeductibleAmt")))
                        ICountNCF = ICountNCF + 1
                    Case "Prime Minister's Drought Relief Fund", "Jawaharlal Nehru Memorial Fund", "Indira Gandhi Memorial Trust", "Rajiv Gandhi Foundation"
                        If ICountOTHINST >= spr80GB_Sheet1.RowCount Then
                            spr80GB_Sheet1.RowCount += 1
                        End If
                        ' For 80GB and 80GC, DBNull text fields are set to empty text through IIf.
                        ' This matches what ToString does for the 80GA and 80GD fields.
                        spr80GB_Sheet1.Cells(ICountOTHINST, 0).Text = IIf(IsDBNull(DtTemp.Rows(I)("DonationFor")), "", DtTemp.Rows(I)("DonationFor"))
                        spr80GB_Sheet1.Cells(ICountOTHINST, 1).Text = IIf(IsDBNull(DtTemp.Rows(I)("Address1")), "", DtTemp.Rows(I)("Address1"))
                        spr80GB_Sheet1.Cells(ICountOTHINST, 2).Text = IIf(IsDBNull(DtTemp.Rows(I)("City")), "", DtTemp.Rows(I)("City"))
                        spr80GB_Sheet1.Cells(ICountOTHINST, 3).Text = IIf(IsDBNull(DtTemp.Rows(I)("State")), "", DtTemp.Rows(I)("State"))
                        spr80GB_Sheet1.Cells(ICountOTHINST, 4).Text = IIf(IsDBNull(DtTemp.Rows(I)("PinCode")), "", DtTemp.Rows(I)("PinCode"))
                        spr80GB_Sheet1.Cells(ICountOTHINST, 5).Text = IIf(IsDBNull(DtTemp.Rows(I)("PAN")), "", DtTemp.Rows(I)("PAN"))
                        spr80GB_Sheet1.Cells(ICountOTHINST, 6).Value = Val(DtTemp.Rows(I)("DonationAmt").ToString)
                        spr80GB_Sheet1.Cells(ICountOTHINST, 7).Value = Val(IIf(IsDBNull(DtTemp.Rows(I)("DonationDeductibleAmt")), 0, DtTemp.Rows(I)("DonationDeductibleAmt")))
                        ICountOTHINST = ICountOTHINST + 1
                    Case "Donations deductible 100% of Qualifying amount"
                        If ICount80G >= spr80GC_Sheet1.RowCount Then
                            spr80GC_Sheet1.RowCount += 1
                        End If
                        spr80GC_Sheet1.Cells(ICount80G, 0).Text = IIf(IsDBNull(DtTemp.Rows(I)("DonationFor")), "", DtTemp.Rows(I)("DonationFor"))
                        spr80GC_Sheet1.Cells(ICount80G, 1).Text = IIf(IsDBNull(DtTemp.Rows(I)("Address1")), "", DtTemp.Rows(I)("Address1"))
                        spr80GC_Sheet1.Cells(ICount80G, 2).Text = IIf(IsDBNull(DtTemp.Rows(I)("City")), "", DtTemp.Rows(I)("City"))
                        spr80GC_Sheet1.Cells(ICount80G, 3).Text = IIf(IsDBNull(DtTemp.Rows(I)("State")), "", DtTemp.Rows(I)("State"))
                        spr80GC_Sheet1.Cells(ICount80G, 4).Text = IIf(IsDBNull(DtTemp.Rows(I)("PinCode")), "", DtTemp.Rows(I)("PinCode"))
                        spr80GC_Sheet1.Cells(ICount80G, 5).Text = IIf(IsDBNull(DtTemp.Rows(I)("PAN")), "", DtTemp.Rows(I)("PAN"))
                        spr80GC_Sheet1.Cells(ICount80G, 6).Value = Val(IIf(IsDBNull(DtTemp.Rows(I)("DonationAmt")), 0, DtTemp.Rows(I)("DonationAmt")))
                        spr80GC_Sheet1.Cells(ICount80G, 7).Value = Val(IIf(IsDBNull(DtTemp.Rows(I)("DonationDeductibleAmt")), 0, DtTemp.Rows(I)("DonationDeductibleAmt")))
                        ICount80G = ICount80G + 1
                    Case "Donations deductible 50% of Qualifying amount"
                        If ICount100PcLimit >= spr80GD_Sheet1.RowCount Then
                            spr80GD_Sheet1.RowCount += 1
                        End If
                        spr80GD_Sheet1.Cells(ICount100PcLimit, 0).Text = DtTemp.Rows(I)("DonationFor").ToString
                        spr80GD_Sheet1.Cells(ICount100PcLimit, 1).Text = DtTemp.Rows(I)("Address1").ToString
                        spr80GD_Sheet1.Cells(ICount100PcLimit, 2).Text = DtTemp.Rows(I)("City").ToString
                        spr80GD_Sheet1.Cells(ICount100PcLimit, 3).Text = DtTemp.Rows(I)("State").ToString
                        spr80GD_Sheet1.Cells(ICount100PcLimit, 4).Text = DtTemp.Rows(I)("PinCode").ToString
                        spr80GD_Sheet1.Cells(ICount100PcLimit, 5).Text = DtTemp.Rows(I)("PAN").ToString
                        spr80GD_Sheet1.Cells(ICount100PcLimit, 6).Value = Val(DtTemp.Rows(I)("DonationAmt").ToString)
                        ' The 80GD deductible amount goes through ToString, so a DBNull value also
                        ' ends up as 0.
                        spr80GD_Sheet1.Cells(ICount100PcLimit, 7).Value = Val(DtTemp.Rows(I)("DonationDeductibleAmt").ToString)
                        ICount100PcLimit = ICount100PcLimit + 1
                End Select
            Next
        End If
        ' Nothing is passed for both sender and event data, so these four handlers must keep
        ' working without either argument if they are changed.
        spr80GB_Change(Nothing, Nothing)
        spr80GA_Change(Nothing, Nothing)
        spr80GC_Change(Nothing, Nothing)
        spr80GD_Change(Nothing, Nothing)
    End Sub


    ''' <summary>
    ''' Rebuilds the whole form from stored data: ClearForm runs first so that the fill writes into
    ''' empty grids, then FillFromDataBase loads everything.
    ''' </summary>
    Private Sub PicFillFrmComputation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicFillFrmComputation.Click
        Me.Cursor = Cursors.WaitCursor
        ClearForm()
        FillFromDataBase()

        'To Fill From Database The acknowledgement no and Retutn date
        'From Computation ie EAck if clicked by Mistake
        txtAcknowNo.Text = strAckNo
        ' If strAckDate is not a valid date, txtRetDate is left with whatever it held after the
        ' clear and fill.
        If IsDate(strAckDate) Then
            txtRetDate.Text = strAckDate
        End If
        Me.Cursor = Cursors.Default

        ' The blue label tells the user that the data on screen came from the stored computation
        ' rather than from manual entry.
        lblFillFrom.Text = "Filled From Computation"
        lblFillFrom.ForeColor = Color.Blue
        Me.Cursor = Cursors.Default
    End Sub

#End Region

End Class
