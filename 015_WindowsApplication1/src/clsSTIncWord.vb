' Builds the statement-of-income report as a Word file from a template and then saves it, opens it
' or converts it to PDF. The template's first section holds 27 tables in a fixed order.
' PreveiwStatementOfIncomeWord fills the tables that apply and deletes the rest, with each choice
' driven by option rows in BriteRexMain.dtOption, income-head flags and print-console checkboxes
' on frmTaxDetail. A list of table names is kept in step with the document, so every lookup by
' name resolves to the right table index after earlier removals. The shared fields carry the
' working tables and display flags for the current run.
Imports System.IO
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.DLS

Partial Public Class clsSTIncWord
    Public Shared dtReport As New DataTable
    Public Shared Sec As Integer

    ''' <summary>
    ''' Shared fields keep their values between calls, so each flag below is only as fresh as the
    ''' last call that assigned it.
    ''' </summary>
    Private Shared strEmployerName As String
    Private Shared blnShowInterestAgriWorking As Boolean
    Private Shared blnShowSlabRate As Boolean
    Private Shared blnShowSurchargeCalc As Boolean
    ''' <summary>
    ''' Working tables of the current run, set from the template inside
    ''' PreveiwStatementOfIncomeWord; tableAgriculture is assigned only when the agriculture and
    ''' interest working is shown.
    ''' </summary>
    Public Shared ComTable, ComputationTable, SOITitle, tableAgriculture As IWTable
    ''' <summary>
    ''' Initialised from an integer, so the field holds the text "1".
    ''' </summary>
    Public Shared Line As String = 1
    Private Shared strDueDate As String = ""
    Private Shared strReturnDate As String = ""
    Public Shared blnExport As Boolean = False
    Public Shared blnemail As Boolean = False
    Public Shared dblLTCG112A As Double = 0
    Public Shared dblTotalNetProfitLoss As Double
    Public Shared dblTotalMulFirmIncome As Double
    Public Shared strDate As String
    Public Shared OtherInfo As String
    Public Shared OtherNature As String
    Public Shared AuditSection As String
    Public Shared BussDeatails As String
    Public Shared NameofBusiness As String
    Public Shared NatureOfBusiness As String
    Public Shared BookOfAccount As String
    Public Shared dblAddAmt As Double
    Public Shared dblLessAmt As Double
    Public Shared NetProfitLoss As Double
    Public Shared BookProfit As Double
    Public Shared BussSrNo As Integer
    Public Shared blnRecalculate As Double
    Public Shared blnCommanAddLess As Boolean
    Public Shared blnNext As Boolean
    Public Shared blnBack As Boolean
    Public Shared intPartnerID As Integer
    Public Shared bln44AESaved As Integer
    Public Shared intBookChk As Integer
    Public Shared intBtnLocation As Integer
    Public Shared dblMultiBusinessFirmIncome As Double
    Public Shared blnCntrl As Boolean
    Public Shared blnOtherSpecify As Boolean
    Public Shared blnLoadFromSave As Boolean
    ''' <summary>
    ''' Defaults to True and is reset to True at the start of every preview before the HeaderApp
    ''' option is read.
    ''' </summary>
    Public Shared blnShowheaderFooter As Boolean = True
    ''' <summary>
    ''' This option is used to Statement Of Income
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Sub PreveiwStatementOfIncomeWord()
        ' Every output file is written into the SOI folder under the application startup path, so
        ' the folder is created on first use.
        If Not Directory.Exists(Application.StartupPath & "\SOI") Then
            Directory.CreateDirectory(Application.StartupPath & "\SOI")
        End If
        ' The wait cursor is set outside the Try and restored after the Catch, so it is reset both
        ' after a normal run and after an exception has been reported.
        Cursor.Current = Cursors.WaitCursor
        Try
            ' Each name's position in this list must equal the index of the matching table in
            ' section 0 of the template. When a table is deleted from the document, its name is
            ' also removed from the list so later IndexOf lookups still match. For example, once
            ' SADetails (5) is gone, AdvTaxDetails moves from index 6 to 5 in both the document
            ' and the list.
            Dim tableList As New List(Of String)
            tableList.Add("CommonTable") '0
            tableList.Add("BankDetails") '1
            tableList.Add("SOITitle") '2
            tableList.Add("Computation") '3
            tableList.Add("AgriIncome") '4
            tableList.Add("SADetails") '5
            tableList.Add("AdvTaxDetails") '6
            tableList.Add("TDSDetails") '7
            tableList.Add("TCSDetails") '8
            tableList.Add("Interest234B") '9
            tableList.Add("Interest234C") '10
            tableList.Add("SalaryInterestToPartners") '11
            tableList.Add("SetOffCurrentLosses") '12
            tableList.Add("UnabsorbedDepreciation") '13
            tableList.Add("SetOffBroughtForwardLosses") '14
            tableList.Add("ArrearsWorking") '15
            tableList.Add("CompensationWorking") '16
            tableList.Add("FirmDetails") '17
            tableList.Add("HPTenantDetails") '18
            tableList.Add("HPCoownerDetails") '19
            tableList.Add("PLAccountNotMaintain") '20
            tableList.Add("BalanceSheetNotMaintain") '21
            tableList.Add("AMTMATDetails") '22
            tableList.Add("AMTMATCDetails") '23
            tableList.Add("Depreciation") '24
            tableList.Add("Note") '25
            tableList.Add("Sign") '26

            blnShowheaderFooter = True
            ' HeaderApp is compared as the text "True"; only that value selects the template
            ' without header and footer, and a missing option row keeps the header template.
            If BriteRexMain.dtOption.Select("KeyName = 'HeaderApp'").Length > 0 Then
                If BriteRexMain.dtOption.Select("KeyName = 'HeaderApp'")(0)("KeyValue") = "True" Then
                    blnShowheaderFooter = False
                End If
            End If

            Dim strPath As Object = Application.StartupPath & "\Report\SOIword"
            Dim document As WordDocument
            ' The plain template is always loaded first; when headers are wanted, the document is
            ' replaced by one loaded from the header template, which must have the same table
            ' layout for the index list to hold.
            document = New WordDocument(Application.StartupPath & "\Report\SOIword", FormatType.Docx)

            If blnShowheaderFooter = True Then
                strPath = Application.StartupPath & "\Report\SOIwordHeader"
                document = New WordDocument(Application.StartupPath & "\Report\SOIwordHeader", FormatType.Docx)
            End If
            With document
                .ViewSetup.ZoomPercent = 100

                ' The navigator, caption format, document and name list are the shared context
                ' handed to every section helper below.
                Dim bookmarksNavigator As BookmarksNavigator = New BookmarksNavigator(document)

                ' Captions use bold 10 pt Times New Roman in black.
                Dim wCaptionCharacterFormat As WCharacterFormat = New WCharacterFormat(document)
                Dim winWordCharacterFormat As WCharacterFormat = New WCharacterFormat(document)
                wCaptionCharacterFormat.Bold = True
                wCaptionCharacterFormat.FontSize = 10
                wCaptionCharacterFormat.FontName = "Times New Roman"
                wCaptionCharacterFormat.TextColor = Color.Black
                ' These three tables are fetched before any removal, so their template indices 0,
                ' 2 and 3 still apply; their borders are cleared, and they are never deleted.
                ComTable = document.Sections(0).Tables.Item(tableList.IndexOf("CommonTable"))
                ComTable.TableFormat.Borders.BorderType = BorderStyle.None
                SOITitle = document.Sections(0).Tables.Item(tableList.IndexOf("SOITitle"))
                SOITitle.TableFormat.Borders.BorderType = BorderStyle.None
                ComputationTable = document.Sections(0).Tables.Item(tableList.IndexOf("Computation"))
                ComputationTable.TableFormat.Borders.BorderType = BorderStyle.None

                GeneralInfo(bookmarksNavigator, wCaptionCharacterFormat, document, tableList)

                ' Reset on every run because the field is shared; it is set to True again below
                ' only if the ShowInterestAgriWorking option says so.
                blnShowInterestAgriWorking = False

                ' Income heads come from the first row of dtIncomeHead, in the fixed order Salary,
                ' House Property, Business/Profession, Capital Gain and Other Sources. A head is
                ' printed only when Val of its column equals 1, so empty or non-numeric text
                ' counts as 0 and the head is skipped.
                If BriteRexMain.dtIncomeHead.Rows.Count > 0 Then

                    If Val(BriteRexMain.dtIncomeHead.Rows(0)("Sal").ToString) = 1 Then
                        AddRowWithData(ComputationTable, "■   Income From SALARY", "", "", "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        STIncomeSalary(ComputationTable)
                        ShowHRACalculationOnSOIWord(ComputationTable)
                    End If
                    If Val(BriteRexMain.dtIncomeHead.Rows(0)("HP").ToString) = 1 Then
                        AddRowWithData(ComputationTable, "■   Income From HOUSE PROPERTY", "", "", "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        STIncomeHP(ComputationTable)
                    End If
                    ' Called whether or not the house-property head is selected.
                    HPTenantCoOwnerDetails(bookmarksNavigator, wCaptionCharacterFormat, document, tableList)

                    If Val(BriteRexMain.dtIncomeHead.Rows(0)("BP").ToString) = 1 Then
                        AddRowWithData(ComputationTable, "■   Income From BUSINESS/PROFESSION", "", "", "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        STIncomeBP(ComputationTable)
                        ' The P&L and balance-sheet tables for unmaintained books are kept only
                        ' when BP is 1 and the BooksNotMaintained option reads "True". If that
                        ' option row is absent, neither branch runs and both tables stay in the
                        ' document.
                        If BriteRexMain.dtOption.Select("KeyName = 'BooksNotMaintained'").Length > 0 And BriteRexMain.dtIncomeHead.Rows.Count > 0 Then
                            If BriteRexMain.dtOption.Select("KeyName = 'BooksNotMaintained'")(0)("KeyValue") = "True" And BriteRexMain.dtIncomeHead.Rows(0)("BP").ToString = "1" Then
                                BusinessNotMaintainedDetails(bookmarksNavigator, wCaptionCharacterFormat, document, tableList)
                            Else
                                ' Both tables are fetched before either is deleted, so the second
                                ' lookup still uses the unshifted index; the names are then
                                ' removed to keep the list aligned.
                                Dim table1 As IWTable = document.Sections(0).Tables.Item(tableList.IndexOf("PLAccountNotMaintain"))
                                Dim BST As IWTable = document.Sections(0).Tables.Item(tableList.IndexOf("BalanceSheetNotMaintain"))
                                document.Sections(0).Body.ChildEntities.Remove(table1)
                                tableList.Remove("PLAccountNotMaintain")
                                document.Sections(0).Body.ChildEntities.Remove(BST)
                                tableList.Remove("BalanceSheetNotMaintain")
                            End If
                        End If
                    Else
                        Dim table1 As IWTable = document.Sections(0).Tables.Item(tableList.IndexOf("PLAccountNotMaintain"))
                        Dim BST As IWTable = document.Sections(0).Tables.Item(tableList.IndexOf("BalanceSheetNotMaintain"))
                        document.Sections(0).Body.ChildEntities.Remove(table1)
                        tableList.Remove("PLAccountNotMaintain")
                        document.Sections(0).Body.ChildEntities.Remove(BST)
                        tableList.Remove("BalanceSheetNotMaintain")
                    End If
                    If Val(BriteRexMain.dtIncomeHead.Rows(0)("CG").ToString) = 1 Then
                        ' Assessment years are compared as strings, which orders the fixed
                        ' "YYYY-YY" form by year. For example, "2025-26" or "2026-27" takes the
                        ' AY2025 capital-gain routine, while "2024-25" takes the older one.
                        If Not BriteRexMain.strAY < "2025-26" Then
                            AddRowWithData(ComputationTable, "■   Income From CAPITAL GAIN", "", "", "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                            STIncomeCGAY2025(ComputationTable)
                        Else
                            AddRowWithData(ComputationTable, "■   Income From CAPITAL GAIN", "", "", "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                            STIncomeCG(ComputationTable)
                        End If
                    End If

                    If Val(BriteRexMain.dtIncomeHead.Rows(0)("OS").ToString) = 1 Then
                        AddRowWithData(ComputationTable, "■   Income From OTHER SOURCE", "", "", "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        STIncomeOS(ComputationTable)
                    End If

                End If

                ' Deductions are printed by the old-regime routine unless the new tax regime is
                ' selected.
                If BriteRexMain.blnNewTaxRegime = False Then
                    STIncomeDeduction(ComputationTable)
                Else
                    STDeductionNewRegime(ComputationTable)
                End If

                ' Unlike blnShowInterestAgriWorking, the surcharge and slab-rate flags are
                ' assigned only when their option rows exist; otherwise they keep the value from
                ' an earlier call.
                If BriteRexMain.dtOption.Rows.Count > 0 Then
                    If BriteRexMain.dtOption.Select("KeyName = 'ShowInterestAgriWorking'").Length > 0 Then
                        If BriteRexMain.dtOption.Select("KeyName = 'ShowInterestAgriWorking'")(0)("KeyValue") = True Then
                            blnShowInterestAgriWorking = True
                        End If
                    End If
                    If BriteRexMain.dtOption.Select("KeyName = 'ShowSurchargeCalc'").Length > 0 Then
                        If BriteRexMain.dtOption.Select("KeyName = 'ShowSurchargeCalc'")(0)("KeyValue") = True Then
                            blnShowSurchargeCalc = True
                        Else
                            blnShowSurchargeCalc = False
                        End If
                    End If
                    If BriteRexMain.dtOption.Select("KeyName = 'ShowSlabRate'").Length > 0 Then
                        If BriteRexMain.dtOption.Select("KeyName = 'ShowSlabRate'")(0)("KeyValue") = True Then
                            blnShowSlabRate = True
                        Else
                            blnShowSlabRate = False
                        End If
                    End If
                End If

                ' The tax-computation routine is chosen by assessment year. "2025-26" and later
                ' use STTaxDetailsFromAY2025, "2023-24" and "2024-25" use STTaxDetails2023, and
                ' earlier years use STTaxDetails. Each branch first appends a spacer row and then
                ' the section heading.
                If Not BriteRexMain.strAY < "2025-26" Then
                    ' AddRow(True, True) copies the previous row's formatting and fills in its
                    ' cells, giving a blank separator row before the heading.
                    ComputationTable.AddRow(True, True)
                    AddRowWithData(ComputationTable, "■   Tax Computation Details:", "", "", "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    STTaxDetailsFromAY2025(ComputationTable)
                ElseIf Not BriteRexMain.strAY < "2023-24" Then
                    ComputationTable.AddRow(True, True)
                    AddRowWithData(ComputationTable, "■   Tax Computation Details:", "", "", "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    STTaxDetails2023(ComputationTable)
                Else
                    ComputationTable.AddRow(True, True)
                    AddRowWithData(ComputationTable, "■   Tax Computation Details:", "", "", "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    STTaxDetails(ComputationTable)
                End If

                ' When ShowAdvanceTax is True, the self-assessment and advance-tax tables are
                ' filled; otherwise both are deleted together.
                If BriteRexMain.dtOption.Select("KeyName = 'ShowAdvanceTax'")(0)("KeyValue") = True Then
                    SATaxDetails(bookmarksNavigator, wCaptionCharacterFormat, document, tableList)
                    AdvanceTaxDetails(bookmarksNavigator, wCaptionCharacterFormat, document, tableList)
                Else
                    Dim table7 As IWTable = document.Sections(0).Tables.Item(tableList.IndexOf("SADetails"))
                    Dim table8 As IWTable = document.Sections(0).Tables.Item(tableList.IndexOf("AdvTaxDetails"))
                    document.Sections(0).Body.ChildEntities.Remove(table7)
                    document.Sections(0).Body.ChildEntities.Remove(table8)
                    tableList.Remove("SADetails")
                    tableList.Remove("AdvTaxDetails")
                End If

                ' With PrintOnlyTotal False, the TDS and TCS detail tables are printed; otherwise
                ' both are deleted.
                If BriteRexMain.dtOption.Select("KeyName = 'PrintOnlyTotal'")(0)("KeyValue") = False Then
                    TDSDetails(bookmarksNavigator, wCaptionCharacterFormat, document, tableList)
                    TCSDetails(bookmarksNavigator, wCaptionCharacterFormat, document, tableList)
                Else
                    Dim tDS As IWTable = document.Sections(0).Tables.Item(tableList.IndexOf("TDSDetails"))
                    document.Sections(0).Body.ChildEntities.Remove(tDS)
                    ' The TDS name must leave the list before TCSDetails is looked up, because
                    ' deleting TDS shifts the TCS table down by one index in the document.
                    tableList.Remove("TDSDetails")
                    Dim tCS As IWTable = document.Sections(0).Tables.Item(tableList.IndexOf("TCSDetails"))
                    document.Sections(0).Body.ChildEntities.Remove(tCS)
                    tableList.Remove("TCSDetails")
                End If

                ' The 234B working appears only when the interest/agri option is on and the 234B
                ' box on frmTaxDetail holds a value above zero; Val of empty text is 0, so a blank
                ' box drops the table.
                If blnShowInterestAgriWorking = True And Val(frmTaxDetail.txt234B.Text) > 0 Then
                    InterestUS234BDetails(bookmarksNavigator, wCaptionCharacterFormat, document, tableList)
                Else
                    Dim table As IWTable
                    table = document.Sections(0).Tables.Item(tableList.IndexOf("Interest234B"))
                    document.Sections(0).Body.ChildEntities.Remove(table)
                    tableList.Remove("Interest234B")
                End If
                ' Same rule for 234C, using its own text box.
                If blnShowInterestAgriWorking = True And Val(frmTaxDetail.txt234C.Text) > 0 Then
                    InterestUS234CDetails(bookmarksNavigator, wCaptionCharacterFormat, document, tableList)
                Else
                    Dim table As IWTable
                    table = document.Sections(0).Tables.Item(tableList.IndexOf("Interest234C"))
                    document.Sections(0).Body.ChildEntities.Remove(table)
                    tableList.Remove("Interest234C")
                End If
                ' The agriculture-income table shares the interest/agri option; when shown, it is
                ' border-less and filled by frmTaxDetail.STIWordAgricultureIncome.
                If blnShowInterestAgriWorking = True Then
                    tableAgriculture = document.Sections(0).Tables.Item(tableList.IndexOf("AgriIncome"))
                    tableAgriculture.TableFormat.Borders.BorderType = BorderStyle.None
                    frmTaxDetail.STIWordAgricultureIncome(tableAgriculture)
                Else
                    Dim table As IWTable
                    table = document.Sections(0).Tables.Item(tableList.IndexOf("AgriIncome"))
                    document.Sections(0).Body.ChildEntities.Remove(table)
                    tableList.Remove("AgriIncome")
                End If

                ' Called on every run, with no option check.
                BusinessIncomeFromFIRM(bookmarksNavigator, wCaptionCharacterFormat, document, tableList)

                ' Column 0 of the print-console sheet works as a checkbox per section. Rows 1 to 6
                ' control firm details, current-year set-off, brought-forward set-off, unabsorbed
                ' depreciation, arrears and compensation. A checked row calls the helper; an
                ' unchecked row deletes the table and its name.
                If frmTaxDetail.sprPrintConsole_Sheet1.Cells(1, 0).Value Then
                    PartnerDetails(bookmarksNavigator, wCaptionCharacterFormat, document, tableList)
                Else
                    Dim table10 As IWTable = document.Sections(0).Tables.Item(tableList.IndexOf("FirmDetails"))
                    document.Sections(0).Body.ChildEntities.Remove(table10)
                    tableList.Remove("FirmDetails")
                End If

                If frmTaxDetail.sprPrintConsole_Sheet1.Cells(2, 0).Value Then
                    CYLADetails(bookmarksNavigator, wCaptionCharacterFormat, document, tableList)
                Else
                    Dim table10 As IWTable = document.Sections(0).Tables.Item(tableList.IndexOf("SetOffCurrentLosses"))
                    document.Sections(0).Body.ChildEntities.Remove(table10)
                    tableList.Remove("SetOffCurrentLosses")
                End If
                If frmTaxDetail.sprPrintConsole_Sheet1.Cells(3, 0).Value Then
                    BFLADetails(bookmarksNavigator, wCaptionCharacterFormat, document, tableList)
                Else
                    Dim table11 As IWTable = document.Sections(0).Tables.Item(tableList.IndexOf("SetOffBroughtForwardLosses"))
                    document.Sections(0).Body.ChildEntities.Remove(table11)
                    tableList.Remove("SetOffBroughtForwardLosses")
                End If
                If frmTaxDetail.sprPrintConsole_Sheet1.Cells(4, 0).Value Then
                    UnabsorbedDepreciation(bookmarksNavigator, wCaptionCharacterFormat, document, tableList)
                Else
                    Dim table11 As IWTable = document.Sections(0).Tables.Item(tableList.IndexOf("UnabsorbedDepreciation"))
                    document.Sections(0).Body.ChildEntities.Remove(table11)
                    tableList.Remove("UnabsorbedDepreciation")
                End If
                If frmTaxDetail.sprPrintConsole_Sheet1.Cells(5, 0).Value Then
                    ArrearsDetails(bookmarksNavigator, wCaptionCharacterFormat, document, tableList)
                Else
                    Dim table12 As IWTable = document.Sections(0).Tables.Item(tableList.IndexOf("ArrearsWorking"))
                    document.Sections(0).Body.ChildEntities.Remove(table12)
                    tableList.Remove("ArrearsWorking")
                End If

                If frmTaxDetail.sprPrintConsole_Sheet1.Cells(6, 0).Value Then
                    CompensationDetails(bookmarksNavigator, wCaptionCharacterFormat, document, tableList)
                Else
                    Dim table13 As IWTable = document.Sections(0).Tables.Item(tableList.IndexOf("CompensationWorking"))
                    document.Sections(0).Body.ChildEntities.Remove(table13)
                    tableList.Remove("CompensationWorking")
                End If

                ' The MAT/AMT table is kept when the MAT button text reads MAT or AMT (compared in
                ' upper case) or console row 8 is checked.
                If (UCase(frmTaxDetail.btnMAT.Text) = "MAT" Or UCase(frmTaxDetail.btnMAT.Text) = "AMT") Or frmTaxDetail.sprPrintConsole_Sheet1.Cells(8, 0).Value = True Then
                    STI_MAT_AMT(bookmarksNavigator, wCaptionCharacterFormat, document, tableList)
                Else
                    Dim table15 As IWTable = document.Sections(0).Tables.Item(tableList.IndexOf("AMTMATDetails"))
                    document.Sections(0).Body.ChildEntities.Remove(table15)
                    tableList.Remove("AMTMATDetails")
                End If

                ' The MAT/AMT credit table needs both a company status (private, public or
                ' foreign) and console row 9 checked; any other status deletes it.
                If (BriteRexMain.strAssesseeStatus = "Private Company" Or BriteRexMain.strAssesseeStatus = "Public Company" Or BriteRexMain.strAssesseeStatus = "Foreign Company") And frmTaxDetail.sprPrintConsole_Sheet1.Cells(9, 0).Value = True Then
                    MATCDetails(bookmarksNavigator, wCaptionCharacterFormat, document, tableList)
                Else
                    Dim table16 As IWTable = document.Sections(0).Tables.Item(tableList.IndexOf("AMTMATCDetails"))
                    document.Sections(0).Body.ChildEntities.Remove(table16)
                    tableList.Remove("AMTMATCDetails")
                End If

                ' Console row 10 controls the depreciation table.
                If (frmTaxDetail.sprPrintConsole_Sheet1.Cells(10, 0).Value = True) Then
                    DepreciationDetails(bookmarksNavigator, wCaptionCharacterFormat, document, tableList)
                Else
                    Dim table17 As IWTable = document.Sections(0).Tables.Item(tableList.IndexOf("Depreciation"))
                    document.Sections(0).Body.ChildEntities.Remove(table17)
                    tableList.Remove("Depreciation")
                End If

                ' The notes section is filled on every run.
                StOfIncNoteDetails(bookmarksNavigator, wCaptionCharacterFormat, document, tableList)

                Dim strFilePath As String = ""
                Dim strPDFFile_save = ""
                ' Bulk export for all names files "<AssesseeName>_<PAN>-<first four characters of
                ' AY>", for example "-2025" for "2025-26". Other runs use "<PAN>_AY_<full AY>",
                ' for example "_AY_2025-26". Both cases read the first row of dtAssessee.
                If BriteRexMain.blnBulkExportForAll = True Then            'if Bulk Export
                    strFilePath = Application.StartupPath & "\SOI\" & BriteRexMain.dtAssessee.Rows(0)("AssesseeName").ToString & "_" & BriteRexMain.dtAssessee.Rows(0)("PAN").ToString & "-" & BriteRexMain.strAY.Substring(0, 4).ToString & ".docx"
                    strPDFFile_save = Application.StartupPath & "\SOI\" & BriteRexMain.dtAssessee.Rows(0)("AssesseeName").ToString & "_" & BriteRexMain.dtAssessee.Rows(0)("PAN").ToString & "-" & BriteRexMain.strAY.Substring(0, 4).ToString & ".pdf"
                Else
                    strFilePath = Application.StartupPath & "\SOI\" & BriteRexMain.dtAssessee.Rows(0)("PAN").ToString & "_AY_" & BriteRexMain.strAY.ToString & ".docx"
                    strPDFFile_save = Application.StartupPath & "\SOI\" & BriteRexMain.dtAssessee.Rows(0)("PAN").ToString & "_AY_" & BriteRexMain.strAY.ToString & ".pdf"
                End If

                ' Existing outputs with the same names are deleted first. This means a PDF from an
                ' earlier run cannot remain beside a new Word file when this run does not convert.
                If File.Exists(strFilePath) Then
                    File.Delete(strFilePath)
                End If
                If File.Exists(strPDFFile_save) Then
                    File.Delete(strPDFFile_save)
                End If

                ' The document is saved and closed before conversion, so the converter reads the
                ' finished file from disk.
                .Save(strFilePath)
                document.Close()
                ' Either bulk-export flag only converts to PDF and opens nothing. Otherwise, when
                ' blnOpenSOIWord is set, the Word file is opened directly; in every other case the
                ' file is converted and the PDF is opened.
                If BriteRexMain.blnBulkExportForAll = True Then          'if Bulk Export
                    ConvertWordToPDF(strFilePath, strPDFFile_save)
                ElseIf BriteRexMain.blnBulkExport = True Then          'if Bulk Export
                    ConvertWordToPDF(strFilePath, strPDFFile_save)
                ElseIf BriteRexMain.blnOpenSOIWord = True Then
                    Process.Start(strFilePath)
                Else
                    ConvertWordToPDF(strFilePath, strPDFFile_save)
                    Process.Start(strPDFFile_save)
                End If

            End With
        Catch ex As Exception
            ' Any failure while building or saving is reported only through its message, and the
            ' method then returns normally.
            BriteRexMain.ShowErrorMessage(ex.Message)
        End Try
        Cursor.Current = Cursors.Default
    End Sub

End Class
