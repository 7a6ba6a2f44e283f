' Builds and loads a maximized MDI child form for preparing and handling a tax return. Function
' keys F2 to F11 call the toolbar click handlers. The Load handler sets up combo lists,
' spreadsheet cell types and captions, then reads tax, assessee, option and acknowledgement rows
' from the database. It then fills the form either by importing a saved XML return file or from
' the database. A background worker runs the acknowledgement handler off the UI thread, and
' AddBusinessCode with AddBusinessCodeRow builds the in-memory business-code list, numbering rows
' through the shared BusinessID counter.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Math

Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Labels declared in this part of the partial class; WithEvents lets handlers bind to them
    ''' through Handles clauses.
    ''' </summary>
    Friend WithEvents Label292 As System.Windows.Forms.Label
    Friend WithEvents Label287 As System.Windows.Forms.Label
    Friend WithEvents Label286 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label289 As System.Windows.Forms.Label
    Friend WithEvents Label285 As System.Windows.Forms.Label
    Friend WithEvents Label282 As System.Windows.Forms.Label
    Friend WithEvents Label281 As System.Windows.Forms.Label
    Friend WithEvents Label280 As System.Windows.Forms.Label
    Friend WithEvents Label279 As System.Windows.Forms.Label
    Friend WithEvents Label284 As System.Windows.Forms.Label
    Friend WithEvents Label283 As System.Windows.Forms.Label
    Friend WithEvents lblDITLogin As System.Windows.Forms.Label
    Friend WithEvents lblChrome As System.Windows.Forms.Label

    ''' <summary>
    ''' Set True for the whole of Load, including around ImportFromXML, and cleared to False once
    ''' the form has been filled.
    ''' </summary>
    Dim blnLoadFormITR As Boolean
    ''' <summary>
    ''' Holds the first four characters of txtAY and is used in the balance sheet caption; for
    ''' example, AY text starting "2015-16" gives "2015".
    ''' </summary>
    Public strAssessmentYear As String
    ''' <summary>
    ''' Built in Load from DBPath, the assessee number and the AY. When blnSaveinDB is set and a
    ''' stored copy exists, it is replaced with that copy's path; its existence decides between
    ''' importing and filling from the database.
    ''' </summary>
    Public streReturnFile As String 'Path of the xml to be saved
    ''' <summary>
    ''' Row counter for the business-code table: reset to 0 in AddBusinessCode and incremented
    ''' before each row is added, so IDs run 1, 2, 3 in insertion order.
    ''' </summary>
    Private BusinessID As Integer
    ''' <summary>
    ''' Acknowledgement number and date come from the first ReturnInfo row of type Original; both
    ''' stay unset when no such row exists.
    ''' </summary>
    Private strAckNo As String
    Private strAckDate As String
    ''' <summary>
    ''' Read from the eFilePwd column only while it is still empty, so a value already set is kept.
    ''' </summary>
    Private strefilingPwd As String
    Private dt1 As DataTable

    ''' <summary>
    ''' Any other key is ignored; the KeyEventArgs is passed on as the click handlers' EventArgs.
    ''' </summary>
    Private Sub frmITR416_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F2 Then
            PicFillFrmComputation_Click(sender, e)
        ElseIf e.KeyCode = Keys.F3 Then
            PicSave_Click(sender, e)
        ElseIf e.KeyCode = Keys.F4 Then
            PicValidateData_Click(sender, e)
        ElseIf e.KeyCode = Keys.F5 Then
            PicNonEReturnAckno_Click(sender, e)
        ElseIf e.KeyCode = Keys.F6 Then
            PicGenerateXML_Click(sender, e)
        ElseIf e.KeyCode = Keys.F7 Then
            picValidateXML_Click(sender, e)
        ElseIf e.KeyCode = Keys.F8 Then
            PicPreview_Click(sender, e)
        ElseIf e.KeyCode = Keys.F9 Then
            PicPrint_Click(sender, e)
        ElseIf e.KeyCode = Keys.F10 Then
            PicImportXML_Click(sender, e)
        ElseIf e.KeyCode = Keys.F11 Then
            PicUploadReturn_Click(sender, e)
        End If
    End Sub

    Private Sub frmITR416_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Any runtime error jumps to L1, which reports and logs it and resumes at L0, so every
        ' step after the failing one is skipped.
        On Error GoTo L1

        Me.MdiParent = frmMain
        Me.WindowState = FormWindowState.Maximized

        blnLoadFormITR = True
        ' Starts False and is set True below only when the saved business income is zero.
        blnAutoCalculate = False

        'assign AY
        txtAY.Text = strAY.Trim()
        ' These fixed indexes need the combos to already hold at least two items; otherwise the
        ' error path at L1 is taken.
        cboCivilCode.SelectedIndex = 1
        cboAccountant.SelectedIndex = 1
        cboFormType.SelectedIndex = 0
        ' Mid is 1-based, so this takes characters 1 to 4 of the AY text.
        strAssessmentYear = Mid(txtAY.Text, 1, 4)

        'State Code combo
        Dim cbtCboState As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        cbtCboState.Items = arrStateList
        cbtCboState.MaxDrop = 10
        cbtCboState.ListOffset = 0
        cbtCboState.ListWidth = 0
        cbtCboState.Editable = True

        ' The state column is index 4 in the salary sheet and index 3 in the four donation sheets.
        sprSalary_Sheet1.Columns(4).CellType = cbtCboState
        spr80GA_Sheet1.Columns(3).CellType = cbtCboState
        spr80GB_Sheet1.Columns(3).CellType = cbtCboState
        spr80GC_Sheet1.Columns(3).CellType = cbtCboState
        spr80GD_Sheet1.Columns(3).CellType = cbtCboState

        'Country code combo
        Dim cbtCboCountry As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        cbtCboCountry.Items = arrCountryList
        cbtCboCountry.MaxDrop = 10
        cbtCboCountry.ListOffset = 0
        cbtCboCountry.ListWidth = 0
        cbtCboCountry.Editable = True

        sprITR2SchdFSI_Sheet1.Columns(0).CellType = cbtCboCountry
        sprITR2SchdTR_Sheet1.Columns(0).CellType = cbtCboCountry
        sprSchITR2FAA_Sheet1.Columns(0).CellType = cbtCboCountry
        sprITR2SchFAB_Sheet1.Columns(0).CellType = cbtCboCountry
        sprITR2SchFAC_Sheet1.Columns(0).CellType = cbtCboCountry
        sprITR2SchFAD_Sheet1.Columns(0).CellType = cbtCboCountry
        sprITR2SchFAF_Sheet1.Columns(0).CellType = cbtCboCountry
        sprITR2SchFAG_Sheet1.Columns(0).CellType = cbtCboCountry
        sprSTCG4_Sheet1.Columns(0).CellType = cbtCboCountry
        sprDeduct9_Sheet1.Columns(0).CellType = cbtCboCountry
        sprOS2_Sheet1.Columns(0).CellType = cbtCboCountry

        ' In a Label, "&&" shows as a single ampersand because a lone & is read as a mnemonic
        ' prefix.
        lblBS.Text = "PartA-BS  BALANCE SHEET AS ON 31st DAY OF MARCH," & strAssessmentYear.ToString & " OF THE PROPRIETORY BUSINESS OR PROFESSION"
        lblPL.Text = "Part A- P && L :  Profit  and Loss Account  for the Financial Year " & strFY.ToString
        ' Writes the caption into a fixed cell at row 132, column 2 of the P&L sheet.
        sprPLAccount_Sheet1.Cells(132, 2).Text = "In a case where regular books of account of business or profession are not maintained,furnish the following information for previous year " & strFY.ToString & " in respect of business or profession"

        'Return file name
        GetSharedFolderPath()
        ' Called after GetSharedFolderPath and before DBPath is read. For example, assessee 12 and
        ' AY "2015-16" give DBPath\ITR\ITR-4 12 2015-16.
        streReturnFile = DBPath & "\ITR\" & "ITR-4 " & intAssesseeNo & " " & strAY
        cboReturnType.Text = "Original"

        'textbox backColor
        TextBackColor(Panel1)

        ' Must run before any saved data is imported or database values are filled, so the
        ' business-code dropdown already has its list.
        AddBusinessCode()

        'Set the AY for deduction 80 u
        sprSchUD_Sheet1.Cells(0, 0).Text = strAY.ToString

        'set autoscoll property of all TABS of tabcontrol to true
        For Each tabp As TabPage In TabControl1.TabPages
            ' Lets each tab page scroll when its controls do not fit the maximized window.
            tabp.AutoScroll = True
        Next

        'State Combo box
        cboState.Items.AddRange(arrStateList)

        'Set the AY for Brought forward losses
        PopulateAYInBFLosses(sprBfCfLosses_Sheet1)

        'Tax details
        strsql = "select * from TaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        ' Both queries are filtered on the current assessee; TaxDetails is also filtered on the
        ' AY, and later steps read only the first row of each.
        dtTaxDetails = Connect.GetTable(strsql)

        'Get the assessee info table
        strsql = "select * from AssesseeInfo where AssesseeNo=" & intAssesseeNo.ToString & ""
        dtAssesseeInfo = Connect.GetTable(strsql)

        strsql = "Select * from ITOptions"
        dtOption = Connect.GetTable(strsql)
        'If retr file exists in DB instead of PC, save file in pc from DB 17Jun2015
        If blnSaveinDB Then
            Dim objSave As New clsSaveXMLtoDB
            objSave.openDBfiles("ITR416", ".xml")
            If objSave.isfileAvailable Then
                streReturnFile = objSave.sFilePath

            End If
        End If

        ' Dir returns an empty string when no file matches, which selects the database branch;
        ' otherwise the saved file is imported with blnLoadFormITR held True.
        If Dir(streReturnFile) <> "" Then
            blnLoadFormITR = True
            ImportFromXML(streReturnFile)
            blnLoadFormITR = False
            lblFillFrom.Text = "Filled From Saved Data"
            lblFillFrom.ForeColor = Color.Red
        Else
            lblFillFrom.Text = "Filled From Computation"
            lblFillFrom.ForeColor = Color.Blue
            FillFromDataBase()
            ' TextBackColor is reapplied to each tab page only after the database fill; Panel1 was
            ' coloured earlier in both branches.
            For Each ctrl As Control In TabControl1.TabPages
                TextBackColor(ctrl)
            Next
        End If
        blnLoadFormITR = False
        ' Trim removes only outer spaces, so a missing middle name leaves two spaces between the
        ' first and last names.
        frmMain.Text = "GalreRen IT " & strAY & " " & Trim(txtFirstName.Text & " " & txtMiddleName.Text & " " & txtLastName.Text)

        'get the e-filing password
        If strefilingPwd = "" Then
            ' With no AssesseeInfo row, the password stays empty.
            If dtAssesseeInfo.Rows.Count > 0 Then
                With dtAssesseeInfo.Rows(0)
                    strefilingPwd = .Item("eFilePwd").ToString
                End With
            End If
        End If

        strsql = " select AckNo,FilledOn from ReturnInfo where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'and Type='Original'"
        ' The new empty table is replaced at once by the table GetTable returns.
        dt1 = New DataTable()
        dt1 = Connect.GetTable(strsql)

        ' Only the first matching row is used when several Original returns are stored.
        If dt1.Rows.Count > 0 Then
            strAckNo = dt1.Rows(0)("AckNo").ToString
            strAckDate = dt1.Rows(0)("FilledOn").ToString
        End If
        If dtTaxDetails.Rows.Count > 0 Then
            ' Val turns empty or non-numeric text into 0, so a blank BussIncome also switches
            ' auto-calculation on.
            If Val(dtTaxDetails.Rows(0).Item("BussIncome").ToString) = 0 Then
                blnAutoCalculate = True
            End If
        End If

        If dtOption.Rows.Count > 0 Then
            ' blnNonAck is set True only when the DonotOpenAck value is exactly "True"; any other
            ' value leaves it as it was, and it is never reset to False here.
            If dtOption.Select("KeyName = 'DonotOpenAck'").Length > 0 Then
                If dtOption.Select("KeyName = 'DonotOpenAck'")(0)("KeyValue").ToString = "True" Then
                    blnNonAck = True
                End If
            End If
        End If

        'AddHandler 
        AddHandler bw.DoWork, AddressOf bw_DoWork
        CheckForIllegalCrossThreadCalls = False
' L0 is the shared exit point, reached normally or by Resume after the error report at L1.
L0:
        Exit Sub
L1:
        ClsError.ReportErrors()
        ClsError.LogError("ITeR - FormLoad")
        Resume L0
    End Sub

    ''' <summary>
    ''' Runs the same handler as F5 on the worker thread, passing the DoWorkEventArgs on as its
    ''' EventArgs.
    ''' </summary>
    Private Sub bw_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        PicNonEReturnAckno_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Builds a four-column table (ID, Sector, SubSector, Code) with 74 rows and binds it to the
    ''' business-code multi-column combo. Columns created without a type default to String. In each
    ''' four-digit code, the first two digits number the sector and the last two number the
    ''' sub-sector; for example, "0709" is the ninth Service Sector entry.
    ''' </summary>
    Private Sub AddBusinessCode()
        Dim dsBusinessCode As New DataSet
        ' Reset so that each call numbers its rows from 1 again.
        BusinessID = 0

        dsBusinessCode.Tables.Add(New DataTable("BusinessCode"))
        dsBusinessCode.Tables("BusinessCode").Columns.Add(New DataColumn("ID"))
        dsBusinessCode.Tables("BusinessCode").Columns.Add(New DataColumn("Sector"))
        dsBusinessCode.Tables("BusinessCode").Columns.Add(New DataColumn("SubSector"))
        dsBusinessCode.Tables("BusinessCode").Columns.Add(New DataColumn("Code"))

        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Agro-based Industries", "0101")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Automobile and Auto parts", "0102")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Cement", "0103")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Diamond Cutting", "0104")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Drugs and Pharmaceuticals", "0105")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Electronics including Computer Hardware", "0106")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Engineering Goods", "0107")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Fertilizers, Chemicals, Paints", "0108")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Flour & Rice Mills", "0109")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Food Processing Units", "0110")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Marble & Granite", "0111")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Paper", "0112")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Petroleum and Petrochemicals", "0113")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Power and Energy", "0114")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Printing & Publishing", "0115")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Rubber", "0116")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Steel", "0117")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Sugar", "0118")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Tea, Coffee", "0119")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Textiles, Handloom, Power Looms", "0120")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Tobacco", "0121")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Tyre", "0122")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Vanaspati & Edible Oils", "0123")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Others", "0124")

        AddBusinessCodeRow(dsBusinessCode, "Trading", "Chain Stores", "0201")
        AddBusinessCodeRow(dsBusinessCode, "Trading", "Retailers", "0202")
        AddBusinessCodeRow(dsBusinessCode, "Trading", "Wholesalers", "0203")
        AddBusinessCodeRow(dsBusinessCode, "Trading", "Others", "0204")

        AddBusinessCodeRow(dsBusinessCode, "Commission Agents", "General Commission Agents", "0301")

        AddBusinessCodeRow(dsBusinessCode, "Builders", "Builders", "0401")
        AddBusinessCodeRow(dsBusinessCode, "Builders", "Estate Agents", "0402")
        AddBusinessCodeRow(dsBusinessCode, "Builders", "Property Developers", "0403")
        AddBusinessCodeRow(dsBusinessCode, "Builders", "Others", "0404")

        AddBusinessCodeRow(dsBusinessCode, "Contractors", "Civil Contractors", "0501")
        AddBusinessCodeRow(dsBusinessCode, "Contractors", "Excise Contractors", "0502")
        AddBusinessCodeRow(dsBusinessCode, "Contractors", "Forest Contractors", "0503")
        AddBusinessCodeRow(dsBusinessCode, "Contractors", "Mining Contractors", "0504")
        AddBusinessCodeRow(dsBusinessCode, "Contractors", "Others", "0505")

        AddBusinessCodeRow(dsBusinessCode, "Professionals", "Chartered Accountants, Companies Secretaries, etc.", "0601")
        AddBusinessCodeRow(dsBusinessCode, "Professionals", "Fashion Designers", "0602")
        AddBusinessCodeRow(dsBusinessCode, "Professionals", "Legal Professionals", "0603")
        AddBusinessCodeRow(dsBusinessCode, "Professionals", "Medical Professionals", "0604")
        AddBusinessCodeRow(dsBusinessCode, "Professionals", "Nursing Homes", "0605")
        AddBusinessCodeRow(dsBusinessCode, "Professionals", "Specialty Hospitals", "0606")
        AddBusinessCodeRow(dsBusinessCode, "Professionals", "Others", "0607")

        AddBusinessCodeRow(dsBusinessCode, "Service Sector", "Advertisement Agencies", "0701")
        AddBusinessCodeRow(dsBusinessCode, "Service Sector", "Beauty Parlours", "0702")
        AddBusinessCodeRow(dsBusinessCode, "Service Sector", "Consultancy Services", "0703")
        AddBusinessCodeRow(dsBusinessCode, "Service Sector", "Courier Agencies", "0704")
        AddBusinessCodeRow(dsBusinessCode, "Service Sector", "Computer Training/Educational and Coaching institutes", "0705")
        AddBusinessCodeRow(dsBusinessCode, "Service Sector", "Forex Dealers", "0706")
        AddBusinessCodeRow(dsBusinessCode, "Service Sector", "Hospitality Services", "0707")
        AddBusinessCodeRow(dsBusinessCode, "Service Sector", "Hotels", "0708")
        AddBusinessCodeRow(dsBusinessCode, "Service Sector", "I.T. Enabled Services, BPO Service providers", "0709")
        AddBusinessCodeRow(dsBusinessCode, "Service Sector", "Security Agencies", "0710")
        AddBusinessCodeRow(dsBusinessCode, "Service Sector", "Software Development Agencies", "0711")
        AddBusinessCodeRow(dsBusinessCode, "Service Sector", "Transporters", "0712")
        AddBusinessCodeRow(dsBusinessCode, "Service Sector", "Travel Agents, Tour operators", "0713")
        AddBusinessCodeRow(dsBusinessCode, "Service Sector", "Others", "0714")

        AddBusinessCodeRow(dsBusinessCode, "Financial Service Sector", "Banking Companies", "0801")
        AddBusinessCodeRow(dsBusinessCode, "Financial Service Sector", "Chit FundS", "0802")
        AddBusinessCodeRow(dsBusinessCode, "Financial Service Sector", "Financial Institutions", "0803")
        AddBusinessCodeRow(dsBusinessCode, "Financial Service Sector", "Financial Service Providers", "0804")
        AddBusinessCodeRow(dsBusinessCode, "Financial Service Sector", "Leasing Companies", "0805")
        AddBusinessCodeRow(dsBusinessCode, "Financial Service Sector", "Money Lenders", "0806")
        AddBusinessCodeRow(dsBusinessCode, "Financial Service Sector", "Non-Banking Finance Companies", "0807")
        AddBusinessCodeRow(dsBusinessCode, "Financial Service Sector", "Share Brokers, Sub-brokers, etc.", "0808")
        AddBusinessCodeRow(dsBusinessCode, "Financial Service Sector", "Others", "0809")

        AddBusinessCodeRow(dsBusinessCode, "Entertainment Industry", "Cable T.V. Productions", "0901")
        AddBusinessCodeRow(dsBusinessCode, "Entertainment Industry", "Film Distribution", "0902")
        AddBusinessCodeRow(dsBusinessCode, "Entertainment Industry", "Film Laboratories", "0903")
        AddBusinessCodeRow(dsBusinessCode, "Entertainment Industry", "Motion Picture Producers", "0904")
        AddBusinessCodeRow(dsBusinessCode, "Entertainment Industry", "Television Channels", "0905")
        AddBusinessCodeRow(dsBusinessCode, "Entertainment Industry", "Others", "0906")

        ' Binds the first and only table. ColumnEdit 3 names the Code column as the combo's edit
        ' column, and AutoSearch matches on several typed characters rather than only the first.
        mcbBusinessCode.DataSourceList = dsBusinessCode.Tables(0)
        mcbBusinessCode.ListWidth = 470
        mcbBusinessCode.MaxDrop = 10
        mcbBusinessCode.ColumnEdit = 3
        mcbBusinessCode.AutoSearch = FarPoint.Win.AutoSearch.MultipleCharacter

    End Sub

    ''' <summary>
    ''' Appends one row to the BusinessCode table. Positions 0 to 3 must match the order in which
    ''' AddBusinessCode added its columns.
    ''' </summary>
    Private Sub AddBusinessCodeRow(ByRef dsBusinessCode As DataSet, ByVal Sector As String, ByVal SubSector As String, ByVal Code As String)
        Dim row As DataRow

        ' Incremented before the row is built, so the first row gets ID 1 and the 74th gets 74;
        ' the number is stored as text in the untyped column.
        BusinessID += 1

        row = dsBusinessCode.Tables("BusinessCode").NewRow()
        row(0) = BusinessID
        row(1) = Sector
        row(2) = SubSector
        row(3) = Code

        dsBusinessCode.Tables("BusinessCode").Rows.Add(row)

    End Sub

End Class
