' Drives the ITR-4 return form: function keys F2 to F11 call the form's toolbar click handlers,
' and Load prepares the grids, labels, business-code list and return-file path before filling the
' form. Load fills the form from one of two sources. If a saved XML file exists at streReturnFile,
' it goes through ImportFromXML; if not, FillFromDataBase fills it from the computation. It then
' reads the e-filing password, the acknowledgement details and the auto-calculate flag from
' database tables. AddBusinessCode and AddBusinessCodeRow share the BusinessID counter, so the
' caller must reset it before adding rows.
Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports CrystalDecisions.Shared
Imports Microsoft.Office.Interop
Imports System.Xml
Imports Microsoft.Office

Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' True for the whole of Load, including the ImportFromXML call, and cleared twice: after the
    ''' import and again at the end of Load.
    ''' </summary>
    Dim blnLoadFormITR As Boolean
    ''' <summary>
    ''' Full path of the saved return XML, with no extension added here; it is either built from
    ''' DBPath and the assessee number and AY, or replaced by the clsSaveXMLtoDB file path.
    ''' </summary>
    Public streReturnFile As String
    ''' <summary>
    ''' Running counter that gives each business-code row its ID; AddBusinessCode resets it to 0,
    ''' and AddBusinessCodeRow increments it before each row.
    ''' </summary>
    Dim BusinessID As Integer
    ''' <summary>
    ''' Filled from AssesseeInfo during Load only if it is still empty at that point.
    ''' </summary>
    Dim strefilingPwd As String
    ''' <summary>
    ''' False at the start of Load; set True only when the saved TaxDetails row's BussIncome
    ''' evaluates to zero.
    ''' </summary>
    Dim blnAutoCalculate As Boolean

    ''' <summary>
    ''' Function keys F2 to F11 call the click handlers directly and pass the KeyEventArgs as their
    ''' EventArgs; any other key is ignored.
    ''' </summary>
    Private Sub frmITR4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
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

    Private Sub frmITR4_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim c As Object
        ' A runtime error on any later line jumps to L1, is reported and logged, and then exits
        ' through L0, so the steps after the failing line do not run; for example, blnLoadFormITR
        ' is then not cleared.
        On Error GoTo L1
        Me.MdiParent = frmMain
        ' DoEvents after attaching to the MDI parent and after maximising lets pending window
        ' messages run before the heavier setup that follows.
        System.Windows.Forms.Application.DoEvents()
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        System.Windows.Forms.Application.DoEvents()
        blnLoadFormITR = True
        blnAutoCalculate = False
        txtAY.Text = strAY.Trim()
        cboCivilCode.SelectedIndex = 1
        cboAccountant.SelectedIndex = 1
        cboFormType.SelectedIndex = 0
        ' The first four characters of the assessment year text become strAssessmentYear, which
        ' the balance-sheet label below uses.
        strAssessmentYear = Mid(txtAY.Text, 1, 4)

        ' One ComboBoxCellType instance holding arrStateList is shared by five grid columns;
        ' Editable lets the user type text that is not in the list.
        Dim State As ComboBoxCellType
        State = New ComboBoxCellType
        State.Items = arrStateList
        State.MaxDrop = 10
        State.ListOffset = 0
        State.ListWidth = 0
        State.Editable = True
        sprSalary_Sheet1.Columns(4).CellType = State
        spr80GA_Sheet1.Columns(3).CellType = State
        spr80GB_Sheet1.Columns(3).CellType = State
        spr80GC_Sheet1.Columns(3).CellType = State
        spr80GD_Sheet1.Columns(3).CellType = State

        ' Same setup for countries: one shared instance holding arrCountryList is used for column
        ' 0 of eleven sheets.
        Dim Country As ComboBoxCellType
        Country = New ComboBoxCellType
        Country.Items = arrCountryList
        Country.MaxDrop = 10
        Country.ListOffset = 0
        Country.ListWidth = 0
        Country.Editable = True
        sprITR2SchdFSI_Sheet1.Columns(0).CellType = Country
        sprITR2SchdTR_Sheet1.Columns(0).CellType = Country
        sprSchITR2FAA_Sheet1.Columns(0).CellType = Country
        sprITR2SchFAB_Sheet1.Columns(0).CellType = Country
        sprITR2SchFAC_Sheet1.Columns(0).CellType = Country
        sprITR2SchFAD_Sheet1.Columns(0).CellType = Country
        sprITR2SchFAF_Sheet1.Columns(0).CellType = Country
        sprITR2SchFAG_Sheet1.Columns(0).CellType = Country
        sprSTCG4_Sheet1.Columns(0).CellType = Country
        sprDeduct9_Sheet1.Columns(0).CellType = Country
        sprOS2_Sheet1.Columns(0).CellType = Country

        lblBS.Text = "PartA-BS  BALANCE SHEET AS ON 31st DAY OF MARCH," & strAssessmentYear.ToString & " OF THE PROPRIETORY BUSINESS OR PROFESSION"
        lblPL.Text = "Part A- P && L :  Profit  and Loss Account  for the Financial Year " & strFY.ToString
        ' Row 132, column 2 of the P&L sheet holds the note text, with the financial year
        ' inserted.
        sprPLAccount_Sheet1.Cells(132, 2).Text = "In a case where regular books of account of business or profession are not maintained,furnish the following information for previous year " & strFY.ToString & " in respect of business or profession"
        ' Called before streReturnFile is built from DBPath.
        GetSharedFolderPath()
        ' The resulting name is "ITR-4 ", then the assessee number, a space and strAY, inside the
        ' ITR folder.
        streReturnFile = DBPath & "\ITR\" & "ITR-4 " & intAssesseeNo & " " & strAY & ""
        cboReturnType.Text = "Original"

        TextBackColor(Panel1)
        AddBusinessCode()

        ' Every tab page gets scrolling and the text-box font setup, whichever source later fills
        ' the form.
        For Each c In TabControl1.TabPages
            CType(c, TabPage).AutoScroll = True
            SetTextBoxFont(c)
        Next c
        cboState.Items.AddRange(arrStateList)
        PopulateAYInBFLosses(sprBfCfLosses_Sheet1)

        ' dtTaxDetails holds this assessee's rows for the current AY and dtAssesseeInfo holds the
        ' assessee's rows; both are read further down in this method.
        strsql = "select * from TaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtTaxDetails = Connect.GetTable(strsql)
        strsql = "select * from AssesseeInfo where AssesseeNo=" & intAssesseeNo.ToString & ""
        dtAssesseeInfo = Connect.GetTable(strsql)

        ' When data is kept in the database, an available ITR4 XML from clsSaveXMLtoDB replaces
        ' the default file path.
        If blnSaveinDB Then
            Dim objSaveXML As New clsSaveXMLtoDB
            objSaveXML.openDBfiles("ITR4", ".xml")
            If objSaveXML.isfileAvailable Then streReturnFile = objSaveXML.sFilePath
        End If

        ' Dir returns an empty string when the file does not exist, so saved data always takes
        ' priority and the computation is used only as a fallback.
        If Dir(streReturnFile) <> "" Then
            blnLoadFormITR = True
            ImportFromXML(streReturnFile)
            blnLoadFormITR = False
            lblFillFrom.Text = "Filled From Saved Data"
            lblFillFrom.ForeColor = Color.Red

        Else
            lblFillFrom.Text = "Filled From Computation"
            lblFillFrom.ForeColor = Color.Blue
            ' Only this branch recolours the text boxes on every tab page after filling; the XML
            ' branch leaves only Panel1 coloured.
            FillFromDataBase()
            For Each c In TabControl1.TabPages
                TextBackColor(c)
            Next
        End If
        blnLoadFormITR = False
        ' Trim removes leading and trailing spaces when the first or last name is empty, but a
        ' missing middle name still leaves two spaces between the other names.
        frmMain.Text = "GalreRen IT " & strAY & " " & Trim(txtFirstName.Text & " " & txtMiddleName.Text & " " & txtLastName.Text)

        If strefilingPwd = "" Then
            If dtAssesseeInfo.Rows.Count > 0 Then
                Dim dr As DataRow
                dr = dtAssesseeInfo.Rows(0)
                ' Only the first AssesseeInfo row is used.
                strefilingPwd = dr("eFilePwd").ToString
            End If
        End If
        ' Looks up the acknowledgement number and filing date of the Original return for this AY;
        ' when there is no row, strAckNo and strAckDate keep whatever values they already had.
        strsql = " select AckNo,FilledOn from ReturnInfo " & _
                "where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and Type='Original'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            strAckNo = dt1.Rows(0)("AckNo").ToString
            strAckDate = dt1.Rows(0)("FilledOn").ToString
        End If

        If dtTaxDetails.Rows.Count > 0 Then
            ' Val gives 0 for an empty or non-numeric value, and a database null becomes an empty
            ' string through ToString, so a blank BussIncome also turns on auto-calculation.
            If Val(dtTaxDetails.Rows(0)("BussIncome").ToString) = 0 Then
                blnAutoCalculate = True
            End If
        End If

L0:
        Exit Sub
' Resume L0 clears the error state and leaves through Exit Sub, so the form stays open with
' whatever setup finished before the error.
L1:
        ClsError.ReportErrors()
        ClsError.LogError("ITeR - FormLoad")
        Resume L0
    End Sub

    ''' <summary>
    ''' Builds an in-memory table with ID, Sector, SubSector and Code columns, fills it with 74 rows
    ''' in order so their IDs run from 1 to 74 (the first row, Agro-based Industries, gets ID 1 and
    ''' code "0101"), and binds it to mcbBusinessCode. The reset of BusinessID to 0 must come before
    ''' the rows are added; without it, calling this again would continue numbering from 75.
    ''' </summary>
    Private Sub AddBusinessCode()
        Dim dsBusinessCode As DataSet
        dsBusinessCode = New DataSet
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
        ' The grouping code is stored as a string, so leading zeros such as "0101" are kept.
        mcbBusinessCode.DataSourceList = dsBusinessCode.Tables(0)
        mcbBusinessCode.ListWidth = 470
        mcbBusinessCode.MaxDrop = 10
        ' 3 is the index of the Code column in this table.
        mcbBusinessCode.ColumnEdit = 3
        mcbBusinessCode.AutoSearch = AutoSearch.MultipleCharacter
    End Sub

    ''' <summary>
    ''' Requires the "BusinessCode" table with its four columns to exist already, because the values
    ''' are assigned by position 0 to 3 in the order the columns were added. BusinessID is
    ''' incremented before it is assigned, so the first row after a reset gets 1.
    ''' </summary>
    Private Sub AddBusinessCodeRow(ByRef dsBusinessCode As DataSet, ByVal Sector As String, ByVal SubSector As String, ByVal Code As String)
        Dim dr As DataRow
        BusinessID += 1
        dr = dsBusinessCode.Tables("BusinessCode").NewRow
        dr(0) = BusinessID
        dr(1) = Sector
        dr(2) = SubSector
        dr(3) = Code
        dsBusinessCode.Tables("BusinessCode").Rows.Add(dr)
    End Sub

End Class
