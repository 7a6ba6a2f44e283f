' Fills FarPoint Spread sheets and a combo box from database queries, and writes lists of
' assessees to text files in the application folder. The grid loaders read through either
' SqlClient or MySqlClient, chosen by the shared blnIsMySql flag. They reuse shared connections
' and map fixed column names to fixed column indexes. Several methods use the shared StrSql
' variable as their query, so LoadData runs whatever query was last stored there, and
' FileManagerItem overwrites it. The export routines send any runtime error to LogError and
' ReportErrors through On Error handlers.
Imports FarPoint.Win.Spread

Public Class clsListItem

    Private arrFileList() As String = {"Certificate of Incorporation in case of Company", "Computation Sheet (in PDF)", "Copy of Partner Ship Deed/MOU/Society by laws etc", "ITR Return", "TDS/TCS Details [26AS File]", "Passport Photo", "PAN Card", "Address Proof"}

    ''' <summary>
    ''' Rebuilds the dropdown list of column 1 so it holds the items already configured plus every
    ''' distinct Description stored in FileManager, with no repeats and in sorted order. Column 1's
    ''' cell type must already be a ComboBoxCellType, or the CType cast fails.
    ''' </summary>
    Public Sub FileManagerItem(ByRef sprFileSheet As SheetView)

        Dim arrComboList As New ArrayList

        ' Seeds the list with the current items so existing entries are kept; the Contains test
        ' below then skips a description that is already present, so a stored 'PAN Card' is not
        ' added twice.
        arrComboList.AddRange(CType(sprFileSheet.Columns(1).CellType, CellType.ComboBoxCellType).Items)
        ' Assigning the shared StrSql also changes what a later LoadData call will run.
        StrSql = "select distinct Description from FileManager  "

        Dim dt As DataTable = Connect.GetTable(StrSql)

        For intRow As Short = 0 To dt.Rows.Count - 1

            If arrComboList.Contains(dt.Rows(intRow)("Description").ToString) = False Then

                arrComboList.Add(dt.Rows(intRow)("Description").ToString)

            End If

        Next

        ' ArrayList.Sort orders the strings with the default comparer, so the combined list
        ' appears in alphabetical order rather than configuration order.
        arrComboList.Sort()

        ' A new String array replaces the Items, because the combo cell type takes an array rather
        ' than the ArrayList.
        CType(sprFileSheet.Columns(1).CellType, CellType.ComboBoxCellType).Items = arrComboList.ToArray(GetType(String))

    End Sub

    ''' <summary>
    ''' Reads each record returned by the caller's query strImmo into the grid, one row per record,
    ''' in columns 0 to 9 (description, address parts, pin code, amount). The query must return
    ''' every named column, or the reader indexer throws. Rows are written from row 0 upward, and
    ''' any rows in the sheet below those written keep their old text.
    ''' </summary>
    Public Sub LoadScheduleAL(ByRef sprSchALImmovable As SheetView, ByVal strImmo As String)

        Dim intRow As Short

        ' Both branches apply the same mapping; only the provider and the shared connection
        ' differ.
        If blnIsMySql = False Then
            ' The connection is opened only when it is closed, and it is left open afterwards for
            ' other callers.
            If cnTPIT.State = ConnectionState.Closed Then
                cnTPIT.Open()
            End If

            Dim sqlComm As SqlClient.SqlCommand = New SqlClient.SqlCommand(strImmo, cnTPIT)

            Dim sdrRead As SqlClient.SqlDataReader = sqlComm.ExecuteReader

            If sdrRead.HasRows Then

                While sdrRead.Read

                    ' Keeps the grid one row ahead of the data. With RowCount 3, rows 0 and 1 are
                    ' written directly; at row 2 (2 >= 3 - 1) the count grows to 4, leaving row 3
                    ' empty.
                    If (intRow >= sprSchALImmovable.RowCount - 1) Then
                        sprSchALImmovable.RowCount += 1
                    End If
                    sprSchALImmovable.Cells(intRow, 0).Text = sdrRead("Description").ToString
                    sprSchALImmovable.Cells(intRow, 1).Text = sdrRead("Flat").ToString
                    sprSchALImmovable.Cells(intRow, 2).Text = sdrRead("Building").ToString
                    sprSchALImmovable.Cells(intRow, 3).Text = sdrRead("Road").ToString
                    sprSchALImmovable.Cells(intRow, 4).Text = sdrRead("Area").ToString
                    sprSchALImmovable.Cells(intRow, 5).Text = sdrRead("Town").ToString
                    sprSchALImmovable.Cells(intRow, 6).Text = sdrRead("StateName").ToString
                    sprSchALImmovable.Cells(intRow, 7).Text = sdrRead("Country").ToString
                    sprSchALImmovable.Cells(intRow, 8).Text = sdrRead("PinCode").ToString
                    ' The amount goes into Value rather than Text, so the column's cell type
                    ' interprets the string.
                    sprSchALImmovable.Cells(intRow, 9).Value = sdrRead("ImmAmount").ToString
                    intRow += 1

                End While

            End If

            ' Closing the reader frees the shared connection for the next command; the connection
            ' itself stays open.
            sdrRead.Close()
        Else
            If cnTPITMysql.State = ConnectionState.Closed Then
                cnTPITMysql.Open()
            End If

            Dim sqlComm As MySql.Data.MySqlClient.MySqlCommand = New MySql.Data.MySqlClient.MySqlCommand(strImmo, cnTPITMysql)

            Dim sdrRead As MySql.Data.MySqlClient.MySqlDataReader = sqlComm.ExecuteReader

            If sdrRead.HasRows Then

                While sdrRead.Read

                    If (intRow >= sprSchALImmovable.RowCount - 1) Then
                        sprSchALImmovable.RowCount += 1
                    End If
                    sprSchALImmovable.Cells(intRow, 0).Text = sdrRead("Description").ToString
                    sprSchALImmovable.Cells(intRow, 1).Text = sdrRead("Flat").ToString
                    sprSchALImmovable.Cells(intRow, 2).Text = sdrRead("Building").ToString
                    sprSchALImmovable.Cells(intRow, 3).Text = sdrRead("Road").ToString
                    sprSchALImmovable.Cells(intRow, 4).Text = sdrRead("Area").ToString
                    sprSchALImmovable.Cells(intRow, 5).Text = sdrRead("Town").ToString
                    sprSchALImmovable.Cells(intRow, 6).Text = sdrRead("StateName").ToString
                    sprSchALImmovable.Cells(intRow, 7).Text = sdrRead("Country").ToString
                    sprSchALImmovable.Cells(intRow, 8).Text = sdrRead("PinCode").ToString
                    sprSchALImmovable.Cells(intRow, 9).Value = sdrRead("ImmAmount").ToString
                    intRow += 1

                End While

            End If

            sdrRead.Close()
        End If

    End Sub

    ''' <summary>
    ''' Uses the same loading scheme as LoadScheduleAL. Firm name and PAN go in columns 0 and 1, the
    ''' address moves to columns 2 to 9, and the amount goes in column 10.
    ''' </summary>
    Public Sub LoadSchALAOP(ByRef sprSchALAOP As SheetView, ByVal strImmo As String)

        Dim intRow As Short

        If blnIsMySql = False Then


            ' Unlike LoadScheduleAL, Open is called for any state other than Open, not only for
            ' Closed.
            If cnTPIT.State <> ConnectionState.Open Then
                cnTPIT.Open()
            End If

            Dim sqlComm As SqlClient.SqlCommand = New SqlClient.SqlCommand(strImmo, cnTPIT)

            Dim sdrRead As SqlClient.SqlDataReader = sqlComm.ExecuteReader

            If sdrRead.HasRows Then
                intRow = 0
                While sdrRead.Read
                    If (intRow >= sprSchALAOP.RowCount - 1) Then
                        sprSchALAOP.RowCount += 1
                    End If
                    sprSchALAOP.Cells(intRow, 0).Text = sdrRead("NameofFirm").ToString
                    sprSchALAOP.Cells(intRow, 1).Text = sdrRead("PAN").ToString
                    sprSchALAOP.Cells(intRow, 2).Text = sdrRead("Flat").ToString
                    sprSchALAOP.Cells(intRow, 3).Text = sdrRead("Building").ToString
                    sprSchALAOP.Cells(intRow, 4).Text = sdrRead("Road").ToString
                    sprSchALAOP.Cells(intRow, 5).Text = sdrRead("Area").ToString
                    sprSchALAOP.Cells(intRow, 6).Text = sdrRead("Town").ToString
                    sprSchALAOP.Cells(intRow, 7).Text = sdrRead("StateName").ToString
                    sprSchALAOP.Cells(intRow, 8).Text = sdrRead("Country").ToString
                    sprSchALAOP.Cells(intRow, 9).Text = sdrRead("PinCode").ToString
                    sprSchALAOP.Cells(intRow, 10).Value = sdrRead("AOPAmount").ToString
                    intRow += 1
                End While
            End If
            sdrRead.Close()
        Else

            If cnTPITMysql.State <> ConnectionState.Open Then
                cnTPITMysql.Open()
            End If

            Dim sqlComm As New MySql.Data.MySqlClient.MySqlCommand(strImmo, cnTPITMysql)

            Dim sdrRead As MySql.Data.MySqlClient.MySqlDataReader = sqlComm.ExecuteReader

            If sdrRead.HasRows Then
                intRow = 0
                While sdrRead.Read
                    If (intRow >= sprSchALAOP.RowCount - 1) Then
                        sprSchALAOP.RowCount += 1
                    End If
                    sprSchALAOP.Cells(intRow, 0).Text = sdrRead("NameofFirm").ToString
                    sprSchALAOP.Cells(intRow, 1).Text = sdrRead("PAN").ToString
                    sprSchALAOP.Cells(intRow, 2).Text = sdrRead("Flat").ToString
                    sprSchALAOP.Cells(intRow, 3).Text = sdrRead("Building").ToString
                    sprSchALAOP.Cells(intRow, 4).Text = sdrRead("Road").ToString
                    sprSchALAOP.Cells(intRow, 5).Text = sdrRead("Area").ToString
                    sprSchALAOP.Cells(intRow, 6).Text = sdrRead("Town").ToString
                    sprSchALAOP.Cells(intRow, 7).Text = sdrRead("StateName").ToString
                    sprSchALAOP.Cells(intRow, 8).Text = sdrRead("Country").ToString
                    sprSchALAOP.Cells(intRow, 9).Text = sdrRead("PinCode").ToString
                    sprSchALAOP.Cells(intRow, 10).Value = sdrRead("AOPAmount").ToString
                    intRow += 1
                End While
            End If
            sdrRead.Close()
        End If

    End Sub

    ''' <summary>
    ''' Runs the query currently held in StrSql, which must be set beforehand, and lists each result
    ''' row in the file sheet.
    ''' </summary>
    Public Sub LoadData(ByRef sprFileSheet As SheetView)
        Dim dt As DataTable = Connect.GetTable(StrSql)

        ' Dropping to zero rows and back to 20 clears any earlier content, so the sheet shows 20
        ' rows whatever the number of results.
        sprFileSheet.RowCount = 0
        sprFileSheet.RowCount = 20

        For intRow As Integer = 0 To dt.Rows.Count - 1

            sprFileSheet.Cells(intRow, 0).Text = dt.Rows(intRow)("RowId").ToString
            sprFileSheet.Cells(intRow, 1).Text = dt.Rows(intRow)("Description").ToString
            sprFileSheet.Cells(intRow, 2).Text = dt.Rows(intRow)("FileName").ToString
            ' The Tag keeps a copy of the stored file name next to the visible text, so the
            ' original name stays available even if the cell text changes.
            sprFileSheet.Cells(intRow, 2).Tag = dt.Rows(intRow)("FileName").ToString
            sprFileSheet.Cells(intRow, 5).Text = dt.Rows(intRow)("Extension").ToString
            Dim ctBtnCell As New CellType.ButtonCellType
            ctBtnCell.Text = "Open File"
            ' Each filled row gets its own button cell in column 3, while rows without data keep
            ' the column's default cell type. Column 4 is not touched here.
            sprFileSheet.Cells(intRow, 3).CellType = ctBtnCell

        Next


    End Sub
    ''' <summary>
    ''' Writes the PAN and name of every assessee with an '80D - Mediclaim Insurance Premium'
    ''' deduction for the current strAY into AssesseeNameFor80D.txt in the application folder,
    ''' replacing any earlier file.
    ''' </summary>
    Sub Ded80DList()

        On Error GoTo ErrPro
        If System.IO.File.Exists(Application.StartupPath & "\AssesseeNameFor80D.txt") Then
            System.IO.File.Delete(Application.StartupPath & "\AssesseeNameFor80D.txt")
        End If

        ' The subquery picks assessee numbers from Deduction for this year. Because IN only
        ' filters AssesseeInfo, duplicate Deduction rows do not repeat an assessee.
        StrSql = "select PAN,AssesseeName from AssesseeInfo where AssesseeNo in(Select AssesseeNo from Deduction where AY='" & strAY & "' and Deduction='80D - Mediclaim Insurance Premium')"

        Dim dt As DataTable = Connect.GetTable(StrSql)


        Dim writer As New System.IO.StreamWriter(Application.StartupPath & "\AssesseeNameFor80D.txt")
        Dim txt As New System.Text.StringBuilder

        ' The header is written before the Using block, but End Using disposes the same writer,
        ' which flushes the header together with the data lines.
        writer.WriteLine("    PAN      AssesseeName")

        Using writer


            For Each dr As DataRow In dt.Rows


                txt = New System.Text.StringBuilder

                ' Each line is the PAN, a hyphen and the name, in the form '<PAN>-<name>'.
                txt.Append(dr("PAN").ToString() & "-" & dr("AssesseeName").ToString())

                writer.WriteLine(txt.ToString())
            Next
        End Using
        writer.Close()
        ShowMessage("Data Exported Successfully in " & Application.StartupPath & "\AssesseeNameFor80D.txt")
        GoTo EndFun
' Any error above jumps here. The failure is logged and reported, then Resume EndFun clears the
' error and leaves the method.
ErrPro:
        LogError("clsListItem - Ded80DList")
        ReportErrors()
        Resume EndFun
EndFun:
    End Sub


    ''' <summary>
    ''' Lists the assessees recorded under the new regime for strAY in NewTaxRegimeAssesseeList.txt.
    ''' It then checks their saved ITR files for a flag that points to the old regime, and appends
    ''' those assessees a second time with a warning. The finished file's path is shown in a message
    ''' and the file is then started as a process.
    ''' </summary>
    Public Sub NewTaxRegimeAssesseeList()

        On Error GoTo ErrPro
        If System.IO.File.Exists(Application.StartupPath & "\NewTaxRegimeAssesseeList.txt") Then
            System.IO.File.Delete(Application.StartupPath & "\NewTaxRegimeAssesseeList.txt")
        End If

        ' AssesseeNo is selected as well, because the file checks below build their paths from it.
        StrSql = "select PAN,AssesseeName,AssesseeNo from AssesseeInfo where AssesseeNo in(Select AssesseeNo from NewTaxRegimeInc where AY='" & strAY.ToString & "' and TaxRegimeApp='NewRegime')"

        Dim dt As DataTable = Connect.GetTable(StrSql)


        Dim writer As New System.IO.StreamWriter(Application.StartupPath & "\NewTaxRegimeAssesseeList.txt")
        Dim txt As New System.Text.StringBuilder

        writer.WriteLine("    PAN                           AssesseeName")

        Using writer


            For Each dr As DataRow In dt.Rows


                txt = New System.Text.StringBuilder

                txt.Append(dr("PAN").ToString() & "       -       " & dr("AssesseeName").ToString())

                writer.WriteLine(txt.ToString())
            Next
            ' The separator divides the plain list from the warning lines written by the loop
            ' below.
            txt = New System.Text.StringBuilder
            txt.Append("=============================")
            writer.WriteLine(txt.ToString())
            Dim strITRFileName, strITRData As String
            Dim intPos As Integer

            For intReturn As Short = 0 To dt.Rows.Count - 1
                ' ITR file names follow '<form> <AssesseeNo> 2022-23' in the shared ITR folder, so
                ' assessee 57 gives 'ITR-2 57 2022-23'. The year part is fixed and does not follow
                ' strAY.
                strITRFileName = strSharedFolderPath & "\ITR\ITR-2 " & dt.Rows(intReturn)("AssesseeNo").ToString & " 2022-23"
                ' Dir returns an empty string when no matching normal file exists, so forms never
                ' saved for this assessee are skipped.
                If Dir(strITRFileName, FileAttribute.Normal) <> "" Then
                    strITRData = System.IO.File.ReadAllText(strITRFileName)

                    intPos = strITRData.ToString.IndexOf("NewTaxRegime")

                    ' Reads the character 15 positions after the start of the 'NewTaxRegime'
                    ' marker; an 'N' there adds the warning line. ITR-1 uses the same test.
                    If Trim(strITRData.ToString.Substring(intPos + 15, 1)) = "N" Then
                        txt = New System.Text.StringBuilder
                        txt.Append(dt.Rows(intReturn)("PAN").ToString() & "       -       " & dt.Rows(intReturn)("AssesseeName").ToString() & "      May be Return File as per Old Regime       ")
                        writer.WriteLine(txt.ToString())
                    End If

                End If

                strITRFileName = strSharedFolderPath & "\ITR\ITR-3 " & dt.Rows(intReturn)("AssesseeNo").ToString & " 2022-23"
                If Dir(strITRFileName, FileAttribute.Normal) <> "" Then
                    strITRData = System.IO.File.ReadAllText(strITRFileName)
                    intPos = strITRData.ToString.IndexOf("OptingNewTaxRegime")
                    ' For ITR-3 the marker is 'OptingNewTaxRegime', and the character 20 positions
                    ' after its start is read; a '1' or '3' there adds the warning line.
                    If Trim(strITRData.ToString.Substring(intPos + 20, 1)) = "1" Or Trim(strITRData.ToString.Substring(intPos + 20, 1)) = "3" Then
                        txt = New System.Text.StringBuilder
                        txt.Append(dt.Rows(intReturn)("PAN").ToString() & "       -       " & dt.Rows(intReturn)("AssesseeName").ToString() & "      May be Return File as per Old Regime       ")
                        writer.WriteLine(txt.ToString())
                    End If

                End If

                ' One assessee can get several warning lines when more than one form file exists
                ' and matches.
                strITRFileName = strSharedFolderPath & "\ITR\ITR-1 " & dt.Rows(intReturn)("AssesseeNo").ToString & " 2022-23"
                If Dir(strITRFileName, FileAttribute.Normal) <> "" Then
                    strITRData = System.IO.File.ReadAllText(strITRFileName)

                    intPos = strITRData.ToString.IndexOf("NewTaxRegime")

                    If Trim(strITRData.ToString.Substring(intPos + 15, 1)) = "N" Then
                        txt = New System.Text.StringBuilder
                        txt.Append(dt.Rows(intReturn)("PAN").ToString() & "       -       " & dt.Rows(intReturn)("AssesseeName").ToString() & "      May be Return File as per Old Regime       ")

                        writer.WriteLine(txt.ToString())
                    End If

                End If

                strITRFileName = strSharedFolderPath & "\ITR\ITR-4 " & dt.Rows(intReturn)("AssesseeNo").ToString & " 2022-23"
                If Dir(strITRFileName, FileAttribute.Normal) <> "" Then
                    strITRData = System.IO.File.ReadAllText(strITRFileName)

                    intPos = strITRData.ToString.IndexOf("NewTaxRegime")


                    ' ITR-4 searches for 'NewTaxRegime' but applies the ITR-3 offset and values:
                    ' the character at position + 20 must be '1' or '3'.
                    If Trim(strITRData.ToString.Substring(intPos + 20, 1)) = "1" Or Trim(strITRData.ToString.Substring(intPos + 20, 1)) = "3" Then
                        txt = New System.Text.StringBuilder
                        txt.Append(dt.Rows(intReturn)("PAN").ToString() & "       -       " & dt.Rows(intReturn)("AssesseeName").ToString() & "      May be Return File as per Old Regime       ")

                        writer.WriteLine(txt.ToString())
                    End If

                End If

            Next
        End Using
        writer.Close()
        ShowMessage("Data Exported Successfully in " & Application.StartupPath & "\NewTaxRegimeAssesseeList.txt")
        ' Starting the text file's path lets the shell open it with the program associated with
        ' .txt files.
        System.Diagnostics.Process.Start(Application.StartupPath & "\NewTaxRegimeAssesseeList.txt", ProcessWindowStyle.Maximized)
        GoTo EndFun
' Errors, including a failed file read, are logged and reported before the method leaves through
' EndFun.
ErrPro:
        LogError("clsListItem - Ded80DList")
        ReportErrors()
        Resume EndFun
EndFun:
    End Sub

    ''' <summary>
    ''' Fills cbo with the residential-status explanations for the chosen category. Value 0 adds
    ''' four options (codes 1, 2, 8, 9), 1 adds the single code 5, and 2 adds codes 3, 4, 6 and 7;
    ''' any other value adds nothing. Items are appended without clearing, so repeated calls
    ''' accumulate entries. Each text starts with its numeric code and a colon.
    ''' </summary>
    Public Sub SubResident(intR As Short, cbo As ComboBox)

        Select Case intR
            Case 0

                cbo.Items.Add("1:You were in India for 182 days or more during the previous year [section 6(1)(a)]")
                cbo.Items.Add("2:You were in India for 60 days or more during the previous year, and have been in India for 365 days or more within the 4 preceding years [section (6)(1)(c)] [where Explanation 1 is not applicable]")
                cbo.Items.Add("8:You are a citizen of India,who left India, for the purpose of employment, as a member of the crew of an Indian ship and were in India for 182 days or more during the previous year and 365 days or more within the preceding 4 years [Explanation 1(a) of section (6)(1)(c)]")
                cbo.Items.Add("9:You are a citizen of India or a person of Indian origin and have come on a visit to India during the previous year and were in India for a) 182 days or more during the previous year and 365 days or more within the preceding 4 years; or b) 120 days or more during the previous year and 365 days or more within the preceding 4 years if the total income, other than income from foreign sources, exceeds Rs. 15 lakh. [Explanation 1(b) of section (6)(1)(c)]")
            Case 1

                cbo.Items.Add("5:You were a non-resident during the previous year")
            Case 2

                cbo.Items.Add("3:You have been a non-resident in India in 9 out of 10 preceding years [section 6(6)(a)]")
                cbo.Items.Add("4:You have been in India for 729 days or less during the 7 preceding years [section 6(6)(a)]")
                cbo.Items.Add("6:You are a citizen of India or person of Indian origin, who comes on a visit to India, having total income, other than the income from foreign sources, exceeding Rs. 15 lakh and have been in India for 120 days or more but less than 182 days during the previous year [section 6(6)(c)]")
                cbo.Items.Add("7:You are a citizen of India having total income, other than the income from foreign sources, exceeding Rs. 15 lakh during the previous year and not liable to tax in any other country or territory by reason of your domicile or residence or any other criteria of similar nature [section 6(6)(d) rws 6(1A)]")

        End Select

    End Sub
    ''' <summary>
    ''' For every assessee whose 2022-23 report table holds a 'Tax (as per New Tax Regime u/s 115BAC
    ''' )' row, makes sure NewTaxRegimeInc records 'NewRegime' for 2022-23. Existing rows are
    ''' updated and missing ones are inserted.
    ''' </summary>
    Sub SetNewTaxRegimeIfCheckBlank()
        StrSql = "select AssesseeNo from ReportTable2022 where Description='Tax (as per New Tax Regime u/s 115BAC )' and AY='2022-23' order by AssesseeNo"

        Dim dtUserTax As DataTable = GetTable(StrSql)
        StrSql = "Select AssesseeNo from NewTaxRegimeInc where AY='2022-23' order by AssesseeNo"

        ' Loaded once so membership can be checked in memory with DataTable.Select, instead of
        ' running a query per assessee.
        Dim dtTaxRegime = GetTable(StrSql)
        Dim drNewTaxRegime As DataRow()

        For intRow As Short = 0 To dtUserTax.Rows.Count - 1
            ' The filter compares AssesseeNo as a number, as in 'AssesseeNo=57'; any match means
            ' there is a row to update.
            drNewTaxRegime = dtTaxRegime.Select("AssesseeNo=" & dtUserTax.Rows(intRow)("AssesseeNo").ToString)
            If drNewTaxRegime.Length > 0 Then
                StrSql = "update NewTaxRegimeInc set TaxRegimeApp='NewRegime' where AssesseeNo=" & dtUserTax.Rows(intRow)("AssesseeNo").ToString & " and AY ='2022-23'"
            Else
                StrSql = "insert into NewTaxRegimeInc(AssesseeNo,AY,TaxRegimeApp)values(" & dtUserTax.Rows(intRow)("AssesseeNo").ToString & ",'2022-23','NewRegime')"

            End If

            ' Each assessee costs one update or insert statement, run one at a time.
            Call RunSql(StrSql)

        Next
    End Sub
End Class
