' Prepares the Form 16 window for the current assessment year and fills its pick lists from the
' database. The load handler restores saved print offsets and sets the date fields. It then fills
' the employer list either from the EmployerDetails table or, when the setting asks for it,
' through FillDeducteeMaster. FillDeducteeMaster queries SQL Server or MySQL depending on
' blnIsMySql. It uses saved Form16Receipt rows for the year if any exist, and otherwise copies
' EmployerDetails straight into the receipt-detail grid.
Imports System.Data.SqlClient
Partial Public Class frmForm16
    Inherits System.Windows.Forms.Form

    Private Sub frmForm16TRACES_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Any runtime error jumps to Err_Handler1, which shows the message and resumes at
        ' Err_Handler, so the rest of the loading steps are skipped.
        On Error GoTo Err_Handler1

        blnMarginChange = False
        Dim strFillfromReceiptDetail As String = ""

        DefaultSetting()

        ' Each saved offset is applied only when its KeyName row exists. CDec throws on a
        ' non-numeric KeyValue, which sends control to the error handler.
        If dsApplicationSetting.Tables(0).Select("KeyName ='Form16Top'").Length > 0 Then
            updwnTop.Value = CDec(dsApplicationSetting.Tables(0).Select("KeyName ='Form16Top'")(0).Item("KeyValue"))
        End If

        If dsApplicationSetting.Tables(0).Select("KeyName ='Form16Left'").Length > 0 Then
            updwnLeft.Value = CDec(dsApplicationSetting.Tables(0).Select("KeyName ='Form16Left'")(0).Item("KeyValue"))
        End If

        mskDate.Text = Date.Today().ToString("dd/MM/yyyy")
        ' The period spans 1 April of the year before strAYLeft to 31 March of strAYLeft. For
        ' example, strAYLeft "2015" gives 01/04/2014 to 31/03/2015. Val returns 0 for a
        ' non-numeric prefix, which would give years -1 and 0.
        mskPeriodFrom.Text = "01/04/" & (Val(strAYLeft) - 1).ToString
        mskPeriodTo.Text = "31/03/" & (Val(strAYLeft)).ToString
        Me.Text = "TaxPro IT - Form 16 - A.Y. " & strAY & " - " & strAssesseeName & " (" & strAssesseeStatus & " )"

        ' blnFormLoad stays True while the lists and details are filled, and is cleared only after
        ' the verification list is built.
        blnFormLoad = True

        CreateTable()

        Dim dtEmployer As New DataTable

        strFillfromReceiptDetail = ""
        If dsApplicationSetting.Tables(0).Select("KeyName ='Form16FillfromDeducteeMaster'").Length > 0 Then
            strFillfromReceiptDetail = dsApplicationSetting.Tables(0).Select("KeyName ='Form16FillfromDeducteeMaster'")(0).Item("KeyValue")
        End If
        ' Only the exact stored text "True" ticks the box. Any other value, or no row, leaves the
        ' checkbox as it is.
        If strFillfromReceiptDetail = "True" Then
            chkFillfromDeducteeMaster.Checked = True
        End If
        If chkFillfromDeducteeMaster.Checked = False Then
            StrSql = "select EmpName,EmpId from EmployerDetails order by EmpName"
            dtEmployer = GetTable(StrSql)
            For indx As Int16 = 0 To dtEmployer.Rows.Count - 1
                ' Each item is stored as "EmpName|EmpId", so the text must be split on the pipe to
                ' recover the id.
                cboEmployerList.Items.Add(dtEmployer.Rows(indx)("EmpName").ToString & "|" & dtEmployer.Rows(indx)("EmpId").ToString)
            Next
        Else
            FillDeducteeMaster()
        End If

        LoadForm16Details()

        StrSql = "select distinct AuthName,AuthFName,AuthCap from AssesseeInfo"
        dtEmployer = GetTable(StrSql)

        If dtEmployer.Rows.Count > 0 Then
            For indx As Int16 = 0 To dtEmployer.Rows.Count - 1
                ' Each entry is "AuthName|AuthFName|AuthCap", one per distinct combination in
                ' AssesseeInfo.
                cboVerification.Items.Add(dtEmployer.Rows(indx)("AuthName").ToString & "|" & dtEmployer.Rows(indx)("AuthFName").ToString & "|" & dtEmployer.Rows(indx)("AuthCap").ToString)
            Next
        End If
        blnFormLoad = False
' The normal path falls through to here as well, so blnMarginChange is reset whether or not an
' error occurred.
Err_Handler:
        blnMarginChange = False
        Exit Sub
Err_Handler1:
        MsgBox("Error at frmForm16Traces  : frmForm16Traces_Load " & vbCrLf & Err.Description, MsgBoxStyle.Information)
        Resume Err_Handler

    End Sub
    ''' <summary>
    ''' The employer list or the receipt grid is filled from the connected database. The SQL Server
    ''' and MySQL branches follow the same steps and differ only in escaping and in the command and
    ''' reader types.
    ''' </summary>
    Private Sub FillDeducteeMaster()
        Dim dtMaster As DataTable
        Dim intI As Int16
        Dim strAllAddress As String

        If Not blnIsMySql Then ' MS Sql Server

            dtMaster = New DataTable
            strAllAddress = ""
            ' Single quotes in strAY are doubled before being placed inside the quoted literal.
            StrSql = "Select * From Form16Receipt Where AY ='" & Replace(strAY, "'", "''") & "' order by DeductorName"
            dtMaster = GetTable(StrSql)

            If dtMaster.Rows.Count > 0 Then
                For indx As Int16 = 0 To dtMaster.Rows.Count - 1
                    ' Each item holds eight pipe-separated fields: name, address, PAN written
                    ' twice, then the four receipt numbers. These positions are what a reader of
                    ' the item must split on.
                    cboEmployerList.Items.Add(dtMaster.Rows(indx)("DeductorName").ToString & "|" & dtMaster.Rows(indx)("DedAddress").ToString _
                                              & "|" & dtMaster.Rows(indx)("PAN").ToString & "|" & dtMaster.Rows(indx)("PAN").ToString & "|" _
                                              & dtMaster.Rows(indx)("ReceiptNo1").ToString & "|" & dtMaster.Rows(indx)("ReceiptNo2").ToString & "|" _
                                              & dtMaster.Rows(indx)("ReceiptNo3").ToString & "|" & dtMaster.Rows(indx)("ReceiptNo4").ToString)
                Next

            Else
                ' With no saved receipt rows for the year, employers are copied row by row into
                ' the spread sheet instead of into the combo box.
                OpenConnection()
                Dim cmdElement As SqlCommand
                Dim sdrElement As SqlDataReader

                StrSql = "select * from EmployerDetails order by EmpName"
                cmdElement = New SqlCommand(StrSql, cnTPIT)
                sdrElement = cmdElement.ExecuteReader

                If sdrElement.HasRows Then
                    Do While sdrElement.Read
                        ' intI starts at 0. The sheet gains one row whenever the reader has more
                        ' employers than the sheet has rows, so existing rows are overwritten
                        ' first.
                        If intI >= sprReceiptDetail_Sheet1.RowCount Then
                            sprReceiptDetail_Sheet1.RowCount += 1
                        End If
                        strAllAddress = ""

                        sprReceiptDetail_Sheet1.Cells(intI, 0).Text = sdrElement("EmpName").ToString
                        ' The address parts are joined with no separator, and only leading and
                        ' trailing spaces are trimmed. For example, "12 Road" and "Pune" become
                        ' "12 RoadPune".
                        strAllAddress = sdrElement("EmpAddress").ToString
                        strAllAddress &= sdrElement("EmpCity").ToString
                        strAllAddress &= sdrElement("EmpState").ToString
                        strAllAddress &= sdrElement("Pin").ToString

                        sprReceiptDetail_Sheet1.Cells(intI, 1).Text = Trim(strAllAddress)
                        sprReceiptDetail_Sheet1.Cells(intI, 2).Text = sdrElement("PAN").ToString
                        sprReceiptDetail_Sheet1.Cells(intI, 3).Text = sdrElement("TAN").ToString
                        ' intI is an Int16, so more than 32767 employers would overflow the
                        ' counter.
                        intI += 1
                    Loop
                End If
                sdrElement.Close()
            End If

        Else ' MY Sql

            Dim dtMaster1 As DataTable
            Dim intI1 As Int16
            Dim strAllAddress1 As String

            dtMaster1 = New DataTable
            strAllAddress1 = ""
            ' If(strAY, "") turns a Nothing year into an empty string before
            ' MySqlHelper.EscapeString escapes it for the quoted literal.
            StrSql = "Select * From Form16Receipt Where AY ='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(strAY, "")) & "' order by DeductorName"
            dtMaster1 = GetTable(StrSql)

            If dtMaster1.Rows.Count > 0 Then
                For indx As Int16 = 0 To dtMaster1.Rows.Count - 1
                    cboEmployerList.Items.Add(dtMaster1.Rows(indx)("DeductorName").ToString & "|" & dtMaster1.Rows(indx)("DedAddress").ToString _
                                              & "|" & dtMaster1.Rows(indx)("PAN").ToString & "|" & dtMaster1.Rows(indx)("PAN").ToString & "|" _
                                              & dtMaster1.Rows(indx)("ReceiptNo1").ToString & "|" & dtMaster1.Rows(indx)("ReceiptNo2").ToString & "|" _
                                              & dtMaster1.Rows(indx)("ReceiptNo3").ToString & "|" & dtMaster1.Rows(indx)("ReceiptNo4").ToString)
                Next

            Else
                ' This is the MySQL fallback, reading EmployerDetails through cnTPITMysql into the
                ' same grid columns, 0 to 3, as the SQL Server branch.
                OpenConnection()
                Dim cmdElement As MySql.Data.MySqlClient.MySqlCommand
                Dim sdrElement As MySql.Data.MySqlClient.MySqlDataReader

                StrSql = "select * from EmployerDetails order by EmpName"
                cmdElement = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
                sdrElement = cmdElement.ExecuteReader

                If sdrElement.HasRows Then
                    Do While sdrElement.Read
                        If intI1 >= sprReceiptDetail_Sheet1.RowCount Then
                            sprReceiptDetail_Sheet1.RowCount += 1
                        End If
                        strAllAddress1 = ""

                        sprReceiptDetail_Sheet1.Cells(intI1, 0).Text = (sdrElement("EmpName")).ToString
                        strAllAddress1 = (sdrElement("EmpAddress")).ToString
                        strAllAddress1 &= (sdrElement("EmpCity")).ToString
                        strAllAddress1 &= (sdrElement("EmpState")).ToString
                        strAllAddress1 &= (sdrElement("Pin")).ToString

                        sprReceiptDetail_Sheet1.Cells(intI1, 1).Text = Trim(strAllAddress1)
                        sprReceiptDetail_Sheet1.Cells(intI1, 2).Text = (sdrElement("PAN")).ToString
                        sprReceiptDetail_Sheet1.Cells(intI1, 3).Text = (sdrElement("TAN")).ToString
                        intI1 += 1
                    Loop
                End If
                sdrElement.Close()
            End If
        End If

    End Sub

End Class
