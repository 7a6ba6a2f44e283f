' Sets up and fills the data-entry form for one assessee's ITR-3 return for the selected
' assessment year. On load it fits dropdown cell types into the grid sheets and reads the
' assessee's tax, profile and option rows. It then chooses one source for the screen: an XML file
' picked up for import, a previously saved return file, or the computation data in the database.
' FillITRDetails gives the per-description detail tables a starting state, and AddBusinessCode
' builds the business-code list for the activity grid. The flag blnLoadFormITR is held True while
' the form is being filled and cleared once filling ends.
Imports System.IO
Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    Public strAssessmentYear As String
    Public streReturnFile As String
    Private blnLoadFormITR As Boolean
    Private strAckNo As String
    Private strAckDate As String
    Private strefilingPwd As String
    Private blnAutoCalculate As Boolean
    Private blnNonAck As Boolean

    'Capital Gain Details

    'Profit & Loss
    Private dt1 As DataTable
    ''' <summary>
    ''' Steps run in a fixed order: list cell types and combos first, then the database tables, then
    ''' the return-file path, and only then the fill. The later blocks read the name fields and the
    ''' tables that the fill and the queries have just loaded.
    ''' </summary>
    Private Sub frmITR3_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        Me.WindowState = FormWindowState.Maximized
        AddExemptIteminList()
        blnLoadFormITR = True
        blnAutoCalculate = False
        txtAY.Text = strAY.Trim
        cboCivilCode.SelectedIndex = 1
        cboAccountant.SelectedIndex = 1
        cboReturnType.SelectedIndex = 0
        ' Keeps only the first four characters of the year text. For text shaped like "YYYY-YY",
        ' only the "YYYY" part is kept and shown in the balance-sheet heading below.
        strAssessmentYear = Mid(txtAY.Text, 1, 4)
        ' One ComboBoxCellType instance holding the state list is shared by every state column
        ' listed below. A change to its settings therefore reaches all of those columns at once.
        Dim NatureTypeDeclare As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        NatureTypeDeclare.Items = arrStateList
        NatureTypeDeclare.MaxDrop = 10
        NatureTypeDeclare.ListOffset = 0
        NatureTypeDeclare.ListWidth = 0
        NatureTypeDeclare.Editable = True
        sprSalary_Sheet1.Columns(12).CellType = NatureTypeDeclare
        spr80GA_Sheet1.Columns(3).CellType = NatureTypeDeclare
        spr80GB_Sheet1.Columns(3).CellType = NatureTypeDeclare
        spr80GC_Sheet1.Columns(3).CellType = NatureTypeDeclare
        spr80GD_Sheet1.Columns(3).CellType = NatureTypeDeclare
        sprImmovableAsset_Sheet1.Columns(6).CellType = NatureTypeDeclare
        sprAOPDetails_Sheet1.Columns(7).CellType = NatureTypeDeclare
        ' In the house-property sheet the list is set on a whole row, not a column, so every cell
        ' of row 2 offers the state list. Row 20 gets the country list further down in the same
        ' way.
        sprHouseProperty_Sheet1.Rows(2).CellType = NatureTypeDeclare
        spr80RA_Sheet1.Columns(3).CellType = NatureTypeDeclare

        ' A second shared cell type carries the country list for the foreign-asset, foreign-income
        ' and address columns. It also feeds the items of the non-resident jurisdiction combo.
        Dim CombinedDD As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        CombinedDD.Items = arrCountryList
        CombinedDD.MaxDrop = 10
        CombinedDD.ListOffset = 0
        CombinedDD.ListWidth = 0
        CombinedDD.Editable = True
        sprITR2SchdFSI_Sheet1.Columns(0).CellType = CombinedDD
        sprITR2SchdTR_Sheet1.Columns(0).CellType = CombinedDD
        sprSchITR2FAA_Sheet1.Columns(0).CellType = CombinedDD
        sprITR2SchFAB_Sheet1.Columns(0).CellType = CombinedDD
        sprITR2SchFAC_Sheet1.Columns(0).CellType = CombinedDD
        sprITR2SchFAD_Sheet1.Columns(0).CellType = CombinedDD
        sprITR2SchFAF_Sheet1.Columns(0).CellType = CombinedDD
        sprITR2SchFAG_Sheet1.Columns(0).CellType = CombinedDD
        sprITR2SchFAE_Sheet1.Columns(10).CellType = CombinedDD
        sprSchITR2FA2_Sheet1.Columns(0).CellType = CombinedDD
        sprSchITR2FA3_Sheet1.Columns(0).CellType = CombinedDD
        sprSchITR2FA4_Sheet1.Columns(0).CellType = CombinedDD
        sprSTCG4_Sheet1.Columns(2).CellType = CombinedDD
        sprDeduct9_Sheet1.Columns(2).CellType = CombinedDD
        sprOS2_Sheet1.Columns(2).CellType = CombinedDD
        sprImmovableAsset_Sheet1.Columns(7).CellType = CombinedDD
        sprAOPDetails_Sheet1.Columns(8).CellType = CombinedDD
        sprBankForeign_Sheet1.Columns(2).CellType = CombinedDD
        sprHouseProperty_Sheet1.Rows(20).CellType = CombinedDD
        cboNonResJuri.Items.AddRange(arrCountryList)

        lblBS.Text = "PartA-BS  BALANCE SHEET AS ON 31st DAY OF MARCH," & strAssessmentYear.ToString() & " OF THE PROPRIETORY BUSINESS OR PROFESSION"
        lblPL.Text = "Part A- P && L :  Profit  and Loss Account  for the Financial Year " & strFY.ToString()
        cboReturnType.Text = "Original"
        TextBackColor(Panel1)
        AddBusinessCode()
        sprSchUD_Sheet1.Cells(0, 0).Text = strAY.ToString()
        For Each tc As TabPage In TabControl1.TabPages
            tc.AutoScroll = True
        Next
        cboState.Items.AddRange(arrStateList)

        PopulateAYInBFLosses19(sprBfCfLosses_Sheet1)
        ' These three tables are kept in shared variables and are read again near the end of this
        ' load. dtTaxDetails drives blnAutoCalculate, dtAssesseeInfo supplies the e-filing
        ' password and dtOption supplies the acknowledgement setting.
        strsql = "select * from TaxDetails where AssesseeNo=" & intAssesseeNo.ToString() & " and AY='" & strAY & "'"
        dtTaxDetails = Connect.GetTable(strsql)

        strsql = "select * from AssesseeInfo where AssesseeNo=" & intAssesseeNo.ToString() & ""
        dtAssesseeInfo = Connect.GetTable(strsql)

        strsql = "Select * from ITOptions"
        dtOption = Connect.GetTable(strsql)
        Call GetSharedFolderPath()
        ' Default path of the saved return, built with no file extension. For example, DBPath
        ' "D:\Data" and assessee 5 give "D:\Data\ITR\ITR-3 5 " followed by the year text. When
        ' blnSaveinDB is set and clsSaveXMLtoDB reports a file, its sFilePath replaces this path.
        streReturnFile = DBPath & "\ITR\ITR-3 " & intAssesseeNo & " " & strAY & ""
        If blnImportITR Then
            ' The import path needs an ImportXML folder under the startup path that holds at least
            ' one .xml file, because First() has nothing to return from an empty array. Only the
            ' first file found is imported.
            Dim di As New IO.DirectoryInfo(Application.StartupPath + "\ImportXML")
            Dim diar1 As IO.FileInfo() = di.GetFiles("*.xml")
            Dim dra As IO.FileInfo = diar1.First()

            blnLoadFormITR = True
            ImportFromXML(dra.FullName)
            ' The imported data is saved straight to the computation by calling the button handler
            ' with no sender or event args. End then stops the whole application, so an import run
            ' never reaches the normal fill below.
            btnSaveToComputation_Click(sender:=Nothing, e:=Nothing)
            End
        End If
        ' An empty mode falls to Case Else, so at this point every detail table starts out as an
        ' empty-filter copy, not saved rows.
        Call FillITRDetails("")
        If blnSaveinDB Then
            Dim clsObj1 As New clsSaveXMLtoDB
            clsObj1.OpenDBfiles("ITR3", ".xml")
            If clsObj1.isfileAvailable Then
                streReturnFile = clsObj1.sFilePath
            End If
        End If
        ' Dir returns an empty string when the path does not exist. A saved file therefore always
        ' takes priority over the computation data. The return-type change handler is attached
        ' only in the computation branch, after filling, so setting the combo during the fill does
        ' not trigger it.
        If Dir(streReturnFile) <> "" Then
            ImportFromXML(streReturnFile)
            lblFillFrom.Text = "Filled From Saved Data"
            lblFillFrom.ForeColor = Color.Red
        Else
            lblFillFrom.Text = "Filled From Computation"
            lblFillFrom.ForeColor = Color.Blue
            Call FillFromDataBase()
            For Each ba As TabPage In TabControl1.TabPages
                TextBackColor(ba)
            Next
            AddHandler cboReturnType.SelectedIndexChanged, AddressOf cboReturnType_SelectedIndexChanged
        End If
        ' The flag has stayed True through both fill branches and is cleared only here, after the
        ' screen has been populated.
        blnLoadFormITR = False

        frmMain.Text = "GalreRen IT " & strAY & " " & Trim(txtFirstName.Text & " " & txtMiddleName.Text & " " & txtLastName.Text)
        ' The password is taken from the assessee profile only when nothing earlier in this load
        ' has already filled it, and only when a profile row exists.
        If strefilingPwd = "" Then
            If dtAssesseeInfo.Rows.Count > 0 Then
                strefilingPwd = dtAssesseeInfo.Rows(0).Item("eFilePwd").ToString
            End If
        End If
        ' Only the first matching Original return row is used. With no row, strAckNo and
        ' strAckDate keep their previous values.
        strsql = " select AckNo,FilledOn from ReturnInfo where AssesseeNo=" & intAssesseeNo.ToString() & " and AY='" & strAY & "'and Type='Original'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            strAckNo = dt1.Rows(0).Item("AckNo").ToString
            strAckDate = dt1.Rows(0).Item("FilledOn").ToString
        End If
        If dtTaxDetails.Rows.Count > 0 Then
            ' Val turns empty or non-numeric text into 0, so a blank business income also switches
            ' automatic calculation on.
            If Val(dtTaxDetails.Rows(0).Item("BussIncome").ToString) = 0 Then
                blnAutoCalculate = True
            End If
        End If
        If dtOption.Rows.Count > 0 Then
            ' The option counts only when its KeyValue text is exactly "True". Any other text, or
            ' a missing key, leaves blnNonAck False.
            If dtOption.Select("KeyName = " & "'" & "DonotOpenAck" & "'").Length > 0 Then
                If dtOption.Select("KeyName = " & "'" & "DonotOpenAck" & "'")(0).Item("KeyValue").ToString = "True" Then
                    blnNonAck = True
                End If
            End If
        End If
        ' The worker's DoWork runs the acknowledgement-picture click handler on a background
        ' thread. The cross-thread check is switched off on the next line so that this handler can
        ' touch form controls from that thread.
        AddHandler bwAck.DoWork, AddressOf bwAck_DoWork
        Control.CheckForIllegalCrossThreadCalls = False
        If (dsApplicationSetting.Tables(0).Select("KeyName ='AutoCalculatrDEP'").Length > 0) Then
            If dsApplicationSetting.Tables(0).Select("KeyName ='AutoCalculatrDEP'")(0).Item("KeyValue") = "True" Then
                chkAutoCalculatrDEM.Checked = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Forwards the worker's arguments unchanged, so the click handler receives the
    ''' BackgroundWorker as sender and DoWorkEventArgs as e.
    ''' </summary>
    Private Sub bwAck_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        PicNonEReturnAckno_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Gives each shared detail table its starting content. "Saved" loads from IT_TablePrint the
    ''' rows whose Description matches that table, for this assessee, year and ITR-3. Any other mode
    ''' loads a single result and gives each table its own copy.
    ''' </summary>
    Private Sub FillITRDetails(strMode As String)
        Select Case strMode
            Case "Saved"
                strsql = "Select * from IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and ITRType='ITR-3' and Description='LTCG_2dDed'"
                dtLTCG_2dDed = Connect.GetTable(strsql)

                strsql = "Select * from IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and ITRType='ITR-3' and Description='LTCG_10dDed'"
                dtLTCG_10dDed = Connect.GetTable(strsql)

                strsql = "Select * from IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and ITRType='ITR-3' and Description='LTCG_DeemedInc'"
                dtLTCG_DeemedInc = Connect.GetTable(strsql)

                strsql = "Select * from IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and ITRType='ITR-3' and Description='LTCG_Land'"
                dtLTCG_Land = Connect.GetTable(strsql)

                strsql = "Select * from IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and ITRType='ITR-3' and Description='LTCG_LandDed'"
                dtLTCG_LandDed = Connect.GetTable(strsql)

                strsql = "Select * from IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and ITRType='ITR-3' and Description='STCG_DeemedCG'"
                dtSTCG_DeemedCG = Connect.GetTable(strsql)

                strsql = "Select * from IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and ITRType='ITR-3' and Description='STCG_6FDed'"
                dtSTCG_6FDed = Connect.GetTable(strsql)

                strsql = "Select * from IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and ITRType='ITR-3' and Description='STCG_LandDed'"
                dtSTCG_LandDed = Connect.GetTable(strsql)

                strsql = "Select * from IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and ITRType='ITR-3' and Description='STCG_Land'"
                dtSTCG_Land = Connect.GetTable(strsql)

                strsql = "Select * from IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and ITRType='ITR-3' and Description='PL_TR_OOR'"
                dtPL_TR_OOR = Connect.GetTable(strsql)

                strsql = "Select * from IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and ITRType='ITR-3' and Description='PL_TR_ODE'"
                dtPL_TR_ODE = Connect.GetTable(strsql)

                ' From here on, the Description values carry a "dt" prefix, unlike the
                ' capital-gains ones above. The saved rows must use these exact strings to be
                ' found.
                strsql = "Select * from IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and ITRType='ITR-3' and Description='dtPL_AOI'"
                dtPL_AOI = Connect.GetTable(strsql)

                strsql = "Select * from IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and ITRType='ITR-3' and Description='dtPL_OthEx'"
                dtPL_OthEx = Connect.GetTable(strsql)

                strsql = "Select * from IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and ITRType='ITR-3' and Description='dtPL_BadD'"
                dtPL_BadD = Connect.GetTable(strsql)

                strsql = "Select * from IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and ITRType='ITR-3' and Description='dtPL_OthBadD'"
                dtPL_OthBadD = Connect.GetTable(strsql)

                strsql = "Select * from IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and ITRType='ITR-3' and Description='dtPL_44AE'"
                dtPL_44AE = Connect.GetTable(strsql)

                strsql = "Select * from IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and ITRType='ITR-3' and Description='dtBP_Exempt'"
                dtBP_Exempt = Connect.GetTable(strsql)

            Case Else
                ' An assessee number of '-1' in the filter gives the IT_TablePrint columns with a
                ' placeholder key. Each later table gets its own Copy, so adding rows to one does
                ' not alter the others.
                strsql = "Select * from IT_TablePrint where AssesseeNo='-1' and AY='" & strAY & "' and ITRType='ITR-3'"
                dtLTCG_2dDed = Connect.GetTable(strsql)

                dtLTCG_3dDed = dtLTCG_2dDed.Copy
                dtLTCG_4dDed = dtLTCG_2dDed.Copy
                dtLTCG_5eDed = dtLTCG_2dDed.Copy
                dtLTCG_6bDed = dtLTCG_2dDed.Copy
                dtLTCG_7dDed = dtLTCG_2dDed.Copy
                dtLTCG_8eDed = dtLTCG_2dDed.Copy
                dtLTCG_10dDed = dtLTCG_2dDed.Copy
                dtLTCG_DeemedInc = dtLTCG_2dDed.Copy
                dtLTCG_Land = dtLTCG_2dDed.Copy
                dtLTCG_LandDed = dtLTCG_2dDed.Copy
                dtSTCG_DeemedCG = dtLTCG_2dDed.Copy
                dtSTCG_6FDed = dtLTCG_2dDed.Copy
                dtSTCG_LandDed = dtLTCG_2dDed.Copy
                dtSTCG_Land = dtLTCG_2dDed.Copy
                dtPL_TR_OOR = dtLTCG_2dDed.Copy
                dtPL_TR_ODE = dtLTCG_2dDed.Copy
                dtPL_AOI = dtLTCG_2dDed.Copy
                dtPL_OthEx = dtLTCG_2dDed.Copy
                dtPL_BadD = dtLTCG_2dDed.Copy
                dtPL_OthBadD = dtLTCG_2dDed.Copy
                dtPL_44AE = dtLTCG_2dDed.Copy
                dtBP_Exempt = dtLTCG_2dDed.Copy

        End Select
    End Sub
    ''' <summary>
    ''' Fills the first column of the business-activity grid with "Sector | SubSector | Code"
    ''' entries. The assessee's own code rows are used when there are any; otherwise the full code
    ''' table is used.
    ''' </summary>
    Sub AddBusinessCode()
        Dim ComboDD As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        strsql = "SELECT Sector,SubSector,Code FROM BusinessNatureCode WHERE AssesseeNo = " & intAssesseeNo.ToString() & " order by Sector"
        Dim dt As DataTable = Connect.GetTable(strsql)
        If dt.Rows.Count = 0 Then
            strsql = "SELECT Sector,SubSector,Code FROM BusinessNatureCode order by Sector"
            dt = Connect.GetTable(strsql)
        End If

        ' VB array bounds are inclusive, so the array has Rows.Count + 1 slots. Slot 0 holds the
        ' heading text and rows shift up by one; for example, 3 rows give Codes(0) as the heading
        ' and Codes(1) to Codes(3) as the entries.
        Dim Codes(dt.Rows.Count) As String
        Codes(0) = "    Sector     |    Sub Sector    |     Code  "
        For i As Int16 = 0 To dt.Rows.Count - 1
            Codes(i + 1) = dt.Rows(i).Item("Sector").ToString & " | " & dt.Rows(i).Item("SubSector").ToString & " | " & dt.Rows(i).Item("Code").ToString
        Next
        ComboDD.Items = Codes
        ComboDD.ListOffset = 0
        ComboDD.ListWidth = 0
        ComboDD.MaxDrop = 10
        ' Editable lets a user type a value that is not in the list. The heading entry can also be
        ' picked like any other item.
        ComboDD.Editable = True

        sprBusinessActivity_Sheet1.Columns(0).CellType = ComboDD
    End Sub
End Class
