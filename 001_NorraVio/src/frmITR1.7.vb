' Loads the ITR-1 return form for the current assessee and assessment year. It configures headers,
' combo lists and spreadsheet cell types, then reads tax, assessee and option rows through
' Connect. It fills the form either from a saved return XML file, found on the shared path or
' through clsSaveXMLtoDB, or from the computation database. It then reads the original return's
' acknowledgement details from SQL Server or MySQL, depending on blnIsMySql. The three MouseEnter
' handlers set name tooltips, and the Draw handler paints tooltips with their default parts.
Imports System.IO
Imports System.Xml
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient

Partial Public Class frmITR1
    Inherits System.Windows.Forms.Form

    Private Sub ITR1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' blnFormLoad stays True for the whole load and is cleared just before the sub ends.
        blnFormLoad = True
        Me.WindowState = FormWindowState.Maximized

        txtAY.Text = strAY.Trim
        cboPCivilCode.SelectedIndex = 1

        ' Keeps the first four characters of the year, so "2019-20" gives "2019".
        strAssessmentYear = Mid(strAY, 1, 4)

        'add Country Codes and Name in spreadsheet
        Dim cboCBT As New FarPoint.Win.Spread.CellType.ComboBoxCellType

        ' A single drop-down cell type lists the country names, is editable, and shows 10 entries
        ' at a time.
        cboCBT.Items = arrCountryList
        cboCBT.MaxDrop = 10
        cboCBT.ListOffset = 0
        cboCBT.ListWidth = 0
        cboCBT.Editable = True

        ' The two strings are compared as text. This works because both use the "YYYY-YY" layout,
        ' so "2020-21" sorts at or after "2019-20" and takes the longer header.
        If strAY >= "2019-20" Then

            lblHeader.Text = "[For individuals being a resident (other than not ordinarily resident) having total income upto Rs.50 lakh, having Income from Salaries, one house property, other sources (Interest etc.), and agricultural income upto Rs.5 thousand] [Not for an individual who is either Director in a company or has invested in unlisted equity shares]"
        Else
            lblHeader.Text = "[For individuals being a resident (other than not ordinarily resident) having Income from Salaries, one house property, other sources (Interest etc.) and having total income upto Rs.50 lakh]"
        End If

        AddExemptIteminList()

        TextBackColor(Panel1)


        For Each tp As Object In ITRTab.TabPages
            CType(tp, TabPage).AutoScroll = True
        Next

        cboState.Items.AddRange(arrStateList)

        ' The same state-list cell type is shared by column 3 of all four 80G donation sheets.
        Dim cboSRS As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        cboSRS.Items = arrStateList
        cboSRS.ListOffset = 0
        cboSRS.ListWidth = 0
        cboSRS.MaxDrop = 10

        spr80GA_Sheet1.Columns(3).CellType = cboSRS
        spr80GB_Sheet1.Columns(3).CellType = cboSRS
        spr80GC_Sheet1.Columns(3).CellType = cboSRS
        spr80GD_Sheet1.Columns(3).CellType = cboSRS

        ' This overrides the SelectedIndex set earlier, so the combo ends up showing "No".
        cboPCivilCode.Text = "No"

        ' Single quotes in the year are doubled so the literal stays inside its quotes.
        strsql = "select * from TaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "'"
        dtTaxDetails = Connect.GetTable(strsql)
        strsql = "select * from AssesseeInfo where AssesseeNo=" & intAssesseeNo.ToString & ""
        dtAssesseeInfo = Connect.GetTable(strsql)

        'To get iTronic options
        strsql = "Select * from ITOptions"
        dtOption = Connect.GetTable(strsql)

        'Check for saved database
        GetSharedFolderPath()
        ' The default saved-return path is built from DBPath, the assessee number and the year,
        ' for example "...\ITR\ITR-1 12 2019-20".
        streReturnFile = DBPath & "\ITR\ITR-1 " & intAssesseeNo & " " & strAY

        ' In import mode, the first XML file listed in the ImportXML folder under the startup path
        ' is loaded and passed to the save-to-computation handler. The End statement then stops
        ' the whole application, so nothing below runs.
        If blnImportITR = True Then
            Dim ofol As DirectoryInfo
            Dim ofile As FileInfo()
            Dim oFileSelected As FileInfo

            ofol = New DirectoryInfo(Application.StartupPath & "\ImportXML")
            ofile = ofol.GetFiles("*.xml")
            oFileSelected = ofile.First
            blnLoadFormITR = True
            ImportITRReturn(oFileSelected.FullName)
            btnSaveToComputation_Click(Nothing, Nothing)
            End
        End If

        cboReturnType.Text = "Original"
        Dim objSave As clsSaveXMLtoDB
        ' When returns are kept in the .db store, a path found there replaces the default path. If
        ' none is available, the default path is kept.
        If blnSaveinDB = True Then ' that means we have saved file in .db format
            objSave = New clsSaveXMLtoDB
            objSave.OpenDBfiles("ITR1", ".xml")
            If objSave.isfileAvailable Then
                streReturnFile = objSave.sFilePath
            End If

        End If

        ' Dir returns an empty string when no file matches, so a saved file takes priority over
        ' the computation data.
        If Dir(streReturnFile) <> "" Then 'file means xml file
            ' blnLoadFormITR is True only while ImportITRReturn runs, which marks that call as a
            ' form load.
            blnLoadFormITR = True

            ImportITRReturn(streReturnFile) 'funtion name
            blnLoadFormITR = False
            lblFillFrom.Text = "Filled from Saved Data"
            lblFillFrom.ForeColor = Color.Red

        Else

            lblFillFrom.Text = "Filled from Computation"
            lblFillFrom.ForeColor = Color.Blue

            FillFromDataBase()

            For Each controlElement As Object In ITRTab.TabPages
                Dim controlGroupBox As Control = controlElement
                TextBackColor(controlGroupBox)
            Next
            ' The return-type change handler is attached only on this branch. A form filled from
            ' saved data does not get it here.
            AddHandler cboReturnType.SelectedIndexChanged, AddressOf cboReturnType_SelectedIndexChanged
        End If

        txtAssessmentYear.Text = txtAY.Text

        frmMain.Text = "TaxPro IT " & strAY & " " & Trim(txtFirstName.Text & " " & txtMiddleName.Text & " " & txtLastName.Text)

        sprTDS16AB.Tag = "Details of Tax Deducted at source from salary [As per Form 16 issued by Employer(s)]"
        sprTxPayment.Tag = "Details of Advance Tax and Self Assessment Tax Payment"
        sprTDS16A.Tag = "Details of Tax Deducted at Source On Income other than than salary (As per Form16 issued by deductor)"
        spr80GA.Tag = "Donations entitled for 100% deduction without qualifying limit"
        spr80GB.Tag = "Donation entitled for 50% deduction without qualifying limit"
        spr80GC.Tag = "Donations entitled for 100% deduction subject to qualifying limit"
        spr80GD.Tag = "Donation entitled for 50% deduction subject to qualifying limit"
        sprSchBA.Tag = "Details of Bank Accounts held in India at any time during the previous year"

        ' The e-filing password is taken from the first AssesseeInfo row only when no password is
        ' already held.
        If strefilingPwd = "" Then
            If dtAssesseeInfo.Rows.Count > 0 Then
                Dim dr As DataRow = dtAssesseeInfo.Rows(0)
                strefilingPwd = dr("eFilePwd").ToString
            End If
        End If

        If blnIsMySql = False Then

            ' Only the row with Type 'Original' is used, and only its first row is read. If no row
            ' matches, strAckNo and strAckDate keep their earlier values.
            strsql = " select AckNo,FilledOn from ReturnInfo where AssesseeNo=" & intAssesseeNo.ToString & " and AY=@AY and Type='Original'"

            If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
            Dim mycmd2 As New SqlCommand(strsql, cnTPIT)
            mycmd2.Parameters.AddWithValue("@AY", strAY)
            Dim drReturnInfo As SqlDataReader = mycmd2.ExecuteReader()
            If drReturnInfo.HasRows = True Then
                drReturnInfo.Read()
                strAckNo = drReturnInfo!AckNo.ToString
                strAckDate = drReturnInfo!FilledOn.ToString
            End If
            drReturnInfo.Close()
        Else

            strsql = " select AckNo,FilledOn from ReturnInfo where AssesseeNo=" & intAssesseeNo.ToString & " and AY=@AY and Type='Original'"

            If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
            Dim mycmd2Mysql As New MySqlCommand(strsql, cnTPITMysql)
            mycmd2Mysql.Parameters.AddWithValue("@AY", strAY)
            Dim drReturnInfoMysql As MySqlDataReader = mycmd2Mysql.ExecuteReader()
            If drReturnInfoMysql.HasRows = True Then
                drReturnInfoMysql.Read()
                strAckNo = drReturnInfoMysql!AckNo.ToString
                strAckDate = drReturnInfoMysql!FilledOn.ToString
            End If
            drReturnInfoMysql.Close()
        End If

        If dtOption.Rows.Count > 0 Then
            ' DataTable.Select filters the options table by KeyName. The flag is set only when the
            ' value is the exact text "True".
            If dtOption.Select("KeyName = 'DonotOpenAck'").Length > 0 Then
                If dtOption.Select("KeyName = 'DonotOpenAck'")(0)("KeyValue").ToString = "True" Then
                    blnNonAck = True

                End If
            End If
        End If
        blnFormLoad = False

        Control.CheckForIllegalCrossThreadCalls = False
    End Sub

    Private Sub TextBox2_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFirstName.MouseEnter

        ToolTip1.SetToolTip(txtFirstName, "First Name")
    End Sub

    Private Sub TextBox3_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMiddleName.MouseEnter

        ToolTip1.SetToolTip(txtMiddleName, "Middle Name")
    End Sub

    Private Sub TextBox4_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLastName.MouseEnter

        ToolTip1.SetToolTip(txtLastName, "Last Name")
    End Sub

    ''' <summary>
    ''' The Draw event fires only for owner-drawn tooltips, and this handler paints the standard
    ''' background, border and text.
    ''' </summary>
    Private Sub ToolTip1_Draw(sender As Object, e As DrawToolTipEventArgs) Handles ToolTip1.Draw
        e.DrawBackground()
        e.DrawBorder()
        e.DrawText()
    End Sub
End Class
