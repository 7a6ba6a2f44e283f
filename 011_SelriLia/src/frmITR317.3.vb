' Prepares the maximized ITR-3 child form. It sets up state and country dropdowns on many grid
' columns and builds the business-code picker. It then reads tax, assessee and option rows from
' the database. The form is filled from a saved return file if one exists, otherwise from database
' computation. blnLoadFormITR stays True while the form is being filled and is cleared at the end
' of Load. AddBusinessCode resets BusinessID and relies on each AddBusinessCodeRow call
' incrementing it, so row IDs follow insertion order. Load then reads the original return's
' acknowledgement details, sets the auto-calculate and non-acknowledgement flags, and attaches
' PicNonEReturnAckno_Click to the background worker's DoWork.
Imports System.ComponentModel
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports MySql.Data.MySqlClient
Imports System.Globalization.CultureInfo
Partial Public Class frmITR317
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the first four characters of txtAY, taken in Load, and used in the balance-sheet
    ''' heading.
    ''' </summary>
    Public strAssessmentYear As String
    Public streReturnFile As String
    ''' <summary>
    ''' True for the whole of Load, including the XML import, and set False once filling is done.
    ''' </summary>
    Dim blnLoadFormITR As Boolean
    ''' <summary>
    ''' Running counter used by AddBusinessCodeRow to number business-code rows; AddBusinessCode
    ''' resets it to 0 first.
    ''' </summary>
    Dim BusinessID As Integer
    Dim strAckNo As String
    Dim strAckDate As String
    ''' <summary>
    ''' Taken from AssesseeInfo.eFilePwd only when it is still empty after the form has been filled.
    ''' </summary>
    Dim strefilingPwd As String
    ''' <summary>
    ''' Set True only when the first TaxDetails row's BussIncome gives 0 through Val; an empty or
    ''' non-numeric value also gives 0. It is never set back to True/False otherwise beyond the
    ''' False reset at load start.
    ''' </summary>
    Dim blnAutoCalculate As Boolean
    ''' <summary>
    ''' Becomes True when ITOptions has a DonotOpenAck row whose KeyValue is exactly "True"; this
    ''' code never sets it back to False.
    ''' </summary>
    Dim blnNonAck As Boolean
    Dim dt1 As DataTable
    ''' <summary>
    ''' Order matters: dropdown cell types and lookup lists are set before the saved file or
    ''' database data is loaded into the grids.
    ''' </summary>
    Private Sub frmITR416_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.MdiParent = frmMain
        Me.WindowState = FormWindowState.Maximized
        blnLoadFormITR = True
        blnAutoCalculate = False
        txtAY.Text = strAY.Trim
        ' SelectedIndex 1 needs at least two items in each combo, otherwise setting it throws.
        cboCivilCode.SelectedIndex = 1
        cboAccountant.SelectedIndex = 1
        cboFormType.SelectedIndex = 0
        strAssessmentYear = Mid(txtAY.Text, 1, 4)
        ' A single ComboBoxCellType instance is assigned to every state column below, so they all
        ' share arrStateList and the same dropdown settings.
        Dim cboStateCell As ComboBoxCellType = New ComboBoxCellType
        cboStateCell.Items = arrStateList
        cboStateCell.MaxDrop = 10
        cboStateCell.ListOffset = 0
        cboStateCell.ListWidth = 0
        ' Editable lets the user type a value that is not in the list.
        cboStateCell.Editable = True
        sprSalary_Sheet1.Columns(4).CellType = cboStateCell
        spr80GA_Sheet1.Columns(3).CellType = cboStateCell
        spr80GB_Sheet1.Columns(3).CellType = cboStateCell
        spr80GC_Sheet1.Columns(3).CellType = cboStateCell
        spr80GD_Sheet1.Columns(3).CellType = cboStateCell
        sprImmovableAsset_Sheet1.Columns(6).CellType = cboStateCell
        sprAOPDetails_Sheet1.Columns(7).CellType = cboStateCell

        ' Built the same way as the state type; sprImmovableAsset and sprAOPDetails get a state
        ' column and the country column right after it.
        Dim cboCountry As ComboBoxCellType = New ComboBoxCellType
        cboCountry.Items = arrCountryList
        cboCountry.MaxDrop = 10
        cboCountry.ListOffset = 0
        cboCountry.ListWidth = 0
        cboCountry.Editable = True

        sprITR2SchdFSI_Sheet1.Columns(0).CellType = cboCountry
        sprITR2SchdTR_Sheet1.Columns(0).CellType = cboCountry
        sprSchITR2FAA_Sheet1.Columns(0).CellType = cboCountry
        sprITR2SchFAB_Sheet1.Columns(0).CellType = cboCountry
        sprITR2SchFAC_Sheet1.Columns(0).CellType = cboCountry
        sprITR2SchFAD_Sheet1.Columns(0).CellType = cboCountry
        sprITR2SchFAF_Sheet1.Columns(0).CellType = cboCountry
        sprITR2SchFAG_Sheet1.Columns(0).CellType = cboCountry
        sprITR2SchFAE_Sheet1.Columns(10).CellType = cboCountry
        sprSTCG4_Sheet1.Columns(0).CellType = cboCountry
        sprDeduct9_Sheet1.Columns(0).CellType = cboCountry
        sprOS2_Sheet1.Columns(0).CellType = cboCountry
        sprImmovableAsset_Sheet1.Columns(7).CellType = cboCountry
        sprAOPDetails_Sheet1.Columns(8).CellType = cboCountry
        sprBankForeign_Sheet1.Columns(2).CellType = cboCountry
        lblBS.Text = "PartA-BS  BALANCE SHEET AS ON 31st DAY OF MARCH," + strAssessmentYear.ToString + " OF THE PROPRIETORY BUSINESS OR PROFESSION"
        lblPL.Text = "Part A- P && L :  Profit  and Loss Account  for the Financial Year " & strFY.ToString & ""
        ' Row 133, column 2 of the P&L sheet is a fixed caption cell whose text carries the
        ' financial year.
        sprPLAccount_Sheet1.Cells(133, 2).Text = "In a case where regular books of account of business or profession are not maintained,furnish the following information for previous year " & strFY.ToString & " in respect of business or profession"
        GetSharedFolderPath()
        ' Default save file is DBPath\ITR\"ITR-3 <assessee no> <AY>". GetSharedFolderPath is
        ' called just before the path is built.
        streReturnFile = (DBPath & "\ITR\" & "ITR-3 " & intAssesseeNo & " " & strAY) & ""
        cboReturnType.Text = "Original"
        TextBackColor(Panel1)
        AddBusinessCode()
        sprSchUD_Sheet1.Cells(0, 0).Text = strAY.ToString
        For Each dtpage As TabPage In TabControl1.TabPages
            dtpage.AutoScroll = True
        Next
        cboState.Items.AddRange(arrStateList)
        PopulateAYInBFLosses(sprBfCfLosses_Sheet1)
        ' Results go into shared tables (dtTaxDetails, dtAssesseeInfo, dtOption) that later steps
        ' in Load read.
        strsql = "select * from TaxDetails where AssesseeNo=" + intAssesseeNo.ToString + " and AY='" + strAY + "'"
        dtTaxDetails = Connect.GetTable(strsql)
        strsql = "select * from AssesseeInfo where AssesseeNo=" + intAssesseeNo.ToString + ""
        dtAssesseeInfo = Connect.GetTable(strsql)

        strsql = "Select * from ITOptions"
        dtOption = Connect.GetTable(strsql)

        ' When saving in the database is on, an available file found by clsSaveXMLtoDB replaces
        ' the default path.
        If blnSaveinDB = True Then
            Dim oclsSaveXmltoDB As New clsSaveXMLtoDB
            oclsSaveXmltoDB.openDBfiles("ITR317", ".xml")
            If oclsSaveXmltoDB.isfileAvailable = True Then
                streReturnFile = oclsSaveXmltoDB.sFilePath
            End If
        End If
        ' Dir returns "" when the file does not exist, so a saved return always takes priority
        ' over computation.
        If Dir(streReturnFile) <> "" Then
            blnLoadFormITR = True
            ImportFromXML(streReturnFile)
            blnLoadFormITR = False
            lblFillFrom.Text = "Filled From Saved Data"
            lblFillFrom.ForeColor = Color.Red
        Else
            lblFillFrom.Text = "Filled From Computation"
            lblFillFrom.ForeColor = Color.Blue
            ' Only in this branch is TextBackColor applied to every tab page; the import branch
            ' relies on the earlier Panel1 call alone.
            FillFromDataBase()
            For Each dtpage As Control In TabControl1.TabPages
                TextBackColor(dtpage)
            Next
        End If
        blnLoadFormITR = False

        ' Trim only removes outer spaces; an empty middle name still leaves two spaces between
        ' first and last name.
        frmMain.Text = "GalreRen IT " + strAY + " " + Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text)
        If strefilingPwd = "" Then
            If dtAssesseeInfo.Rows.Count > 0 Then strefilingPwd = dtAssesseeInfo.Rows(0).Item("eFilePwd").ToString
        End If

        ' Only the Original return is queried, and only the first matching row's AckNo and
        ' FilledOn are kept.
        strsql = " select AckNo,FilledOn from ReturnInfo where AssesseeNo=" + intAssesseeNo.ToString + " and AY='" + strAY + "'and Type='Original'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            strAckNo = dt1.Rows(0).Item("AckNo").ToString
            strAckDate = dt1.Rows(0).Item("FilledOn").ToString
        End If

        ' Example: BussIncome "0" or "" gives Val 0, so auto-calculation is enabled; "1500" leaves
        ' it False.
        If dtTaxDetails.Rows.Count > 0 Then
            If Val(dtTaxDetails.Rows(0).Item("BussIncome").ToString) = 0 Then
                blnAutoCalculate = True
            End If
        End If

        If dtOption.Rows.Count > 0 Then
            ' The first Select only confirms the key exists, so indexing (0) on the second Select
            ' cannot fail.
            If dtOption.Select("KeyName = 'DonotOpenAck'").Length > 0 Then
                If dtOption.Select("KeyName = 'DonotOpenAck'")(0).Item("KeyValue").ToString = "True" Then
                    blnNonAck = True
                End If
            End If
        End If
        ' Each time Load runs it adds another DoWork handler to bw. Turning off the cross-thread
        ' check lets the click handler, run on the worker thread, touch form controls without
        ' raising an exception.
        AddHandler bw.DoWork, AddressOf bw_DoWork
        CheckForIllegalCrossThreadCalls = False
    End Sub

    ''' <summary>
    ''' Reuses the acknowledgement click handler as the worker body, passing DoWorkEventArgs as its
    ''' EventArgs.
    ''' </summary>
    Private Sub bw_DoWork(sender As Object, e As DoWorkEventArgs)
        PicNonEReturnAckno_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Builds a four-column table (ID, Sector, SubSector, Code) for the multi-column business-code
    ''' combo. Each code is a two-digit sector number followed by a two-digit sub-sector number,
    ''' e.g. "0703" is the third Service Sector entry.
    ''' </summary>
    Private Sub AddBusinessCode()
        Dim dsBusinessCode As DataSet = New DataSet

        ' Resetting here makes IDs start at 1 on every call, so a second call does not continue
        ' numbering from the first.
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

        AddBusinessCodeRow(dsBusinessCode, "Other Sector", "Others", "1001")
        ' The 75 rows added above get IDs 1 to 75; the final "Other Sector" row is number 75.
        mcbBusinessCode.DataSourceList = dsBusinessCode.Tables(0)
        mcbBusinessCode.ListWidth = 470
        mcbBusinessCode.MaxDrop = 10
        ' Column 3 (Code) is the column shown in the combo's edit area.
        mcbBusinessCode.ColumnEdit = 3
        ' Typed characters accumulate into the search text instead of each keystroke jumping on
        ' its own.
        mcbBusinessCode.AutoSearch = FarPoint.Win.AutoSearch.MultipleCharacters

    End Sub

    ''' <summary>
    ''' Increments BusinessID before filling the row, so the first row gets ID 1. Items are set by
    ''' position, which must match the column order created in AddBusinessCode.
    ''' </summary>
    Private Sub AddBusinessCodeRow(ByRef dsBusinessCode As DataSet, ByVal Sector As String, ByVal SubSector As String, ByVal Code As String)
        Dim dr As DataRow

        BusinessID += 1
        dr = dsBusinessCode.Tables("BusinessCode").NewRow
        dr.Item(0) = BusinessID
        dr.Item(1) = Sector
        dr.Item(2) = SubSector
        dr.Item(3) = Code
        dsBusinessCode.Tables("BusinessCode").Rows.Add(dr)
    End Sub
End Class
