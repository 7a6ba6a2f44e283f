' Part of the ITR-1 form. It loads an assessee's donation rows for the current assessment year
' into four donation grids, using the donation name to pick the grid, and loads separately stored
' 80GGA donations into their own grid. It also refills the whole form from computation data and
' writes the return out as a file under the shared data folder, optionally copying it into the
' database. The grid Change handlers are called after loading, so anything they derive sees the
' finished rows.
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports MySql.Data.MySqlClient
Partial Public Class frmITR1_20
    Inherits System.Windows.Forms.Form

    Private Sub FillDonations()

        ' j, k, l and m are separate next-row counters for the 80GA, 80GB, 80GC and 80GD grids. As
        ' Short locals they start at zero, so each grid is filled from its first row.
        Dim i As Short, j As Short, k As Short, l As Short, m As Short

        ' Only the assessment year text is quote-doubled before being embedded. The assessee
        ' number is a numeric value turned into text.
        strsql = "select * from Donation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "'"
        Dim dt As DataTable = Connect.GetTable(strsql)

        For i = 0 To dt.Rows.Count - 1
            ' The match is on the exact donation text, so a change in spelling or case sends a row
            ' to no grid at all. Names not listed in any case are skipped. A null strDonation
            ' becomes "" through ToString and lands in the first group.
            Select Case dt.Rows(i)("strDonation").ToString
                Case "National Defence Fund", _
                "Maharashtra Chief Minister's Relief Fund", _
                "Prime Minister's National Relief Fund", _
                "Prime Minister's Armenia Earthquake Relief Fund", _
                "National Foundation for Communal Harmony", _
                "Approved University or Educational Institution of National Eminence", _
                "Africa (Public Contribution-India) Fund", _
                "Donations having no monitory ceiling", _
                "Chief Minister Relief Fund", _
                "Clean Ganga Fund", _
                "", _
                "National Children's Fund", _
                "Zila Saksharta Samiti", _
                "National Blood Transfusion Council and State Council for Blood Transfusion", _
                "State Govt for the Medical Relief to the poor", _
                "Central Welfare Fund of the Air Force", _
                "Central Welfare Fund of the Indian Naval Benevolent", _
                "Central Welfare Fund of the Army", _
                "Andhra Pradesh Chief Minister Cyclone Relief Fund", _
                "National Illness Assistance Fund", _
                "Lieutenant Govt Relief Fund", _
                "National Sport Fund", _
                "National Cultural Fund", _
                "Technology Development and Application Fund", _
                "Swachh Bharat Kosh", _
                "National fund for control of Drug Abuse", _
                "PM Cares Fund"

                    ' A row is added only when the counter reaches the current row count. Rows the
                    ' grid already has are overwritten in place.
                    If j >= spr80GA_Sheet1.RowCount Then
                        spr80GA_Sheet1.RowCount += 1
                    End If

                    spr80GA_Sheet1.Cells(j, 0).Text = dt.Rows(i)("DonationFor").ToString
                    spr80GA_Sheet1.Cells(j, 1).Text = dt.Rows(i)("Address1").ToString
                    spr80GA_Sheet1.Cells(j, 2).Text = dt.Rows(i)("City").ToString
                    spr80GA_Sheet1.Cells(j, 3).Text = dt.Rows(i)("State").ToString
                    spr80GA_Sheet1.Cells(j, 4).Text = dt.Rows(i)("PinCode").ToString
                    spr80GA_Sheet1.Cells(j, 5).Text = dt.Rows(i)("PAN").ToString
                    ' Val yields 0 for empty or non-numeric text, including a DBNull rendered as
                    ' "". Missing amounts therefore show as zero rather than raising an error.
                    spr80GA_Sheet1.Cells(j, 6).Value = Val(dt.Rows(i)("CashDonation").ToString)
                    ' The non-cash part is the total donation minus the cash part. For example,
                    ' DonationAmt 5000 and CashDonation 2000 give 3000 here.
                    spr80GA_Sheet1.Cells(j, 7).Value = Val(dt.Rows(i)("DonationAmt").ToString) - Val(dt.Rows(i)("CashDonation").ToString)
                    ' The total column is rebuilt from the two cells just written, so it equals
                    ' DonationAmt. In the example, 2000 plus 3000 gives 5000.
                    spr80GA_Sheet1.Cells(j, 8).Value = Val(spr80GA_Sheet1.Cells(j, 6).Value) + Val(spr80GA_Sheet1.Cells(j, 7).Value)
                    ' The deductible amount is taken as stored and is not recalculated from the
                    ' other columns.
                    spr80GA_Sheet1.Cells(j, 9).Value = Val(dt.Rows(i)("DonationDeductibleAmt").ToString)

                    j = j + 1

                Case "Prime Minister's Drought Relief Fund", _
                "Jawaharlal Nehru Memorial Fund", _
                "Indira Gandhi Memorial Trust", _
                "Rajiv Gandhi Foundation"

                    If k >= spr80GB_Sheet1.RowCount Then
                        spr80GB_Sheet1.RowCount += 1
                    End If

                    ' IIf gives the same result as ToString in the 80GA branch: a null column
                    ' shows as an empty cell.
                    spr80GB_Sheet1.Cells(k, 0).Text = IIf(IsDBNull(dt.Rows(i)("DonationFor")), "", dt.Rows(i)("DonationFor"))
                    spr80GB_Sheet1.Cells(k, 1).Text = IIf(IsDBNull(dt.Rows(i)("Address1")), "", dt.Rows(i)("Address1"))
                    spr80GB_Sheet1.Cells(k, 2).Text = IIf(IsDBNull(dt.Rows(i)("City")), "", dt.Rows(i)("City"))
                    spr80GB_Sheet1.Cells(k, 3).Text = IIf(IsDBNull(dt.Rows(i)("State")), "", dt.Rows(i)("State"))
                    spr80GB_Sheet1.Cells(k, 4).Text = IIf(IsDBNull(dt.Rows(i)("PinCode")), "", dt.Rows(i)("PinCode"))
                    spr80GB_Sheet1.Cells(k, 5).Text = IIf(IsDBNull(dt.Rows(i)("PAN")), "", dt.Rows(i)("PAN"))
                    spr80GB_Sheet1.Cells(k, 6).Value = Val(dt.Rows(i)("CashDonation").ToString)
                    spr80GB_Sheet1.Cells(k, 7).Value = Val(dt.Rows(i)("DonationAmt").ToString) - Val(dt.Rows(i)("CashDonation").ToString)
                    spr80GB_Sheet1.Cells(k, 8).Value = Val(spr80GB_Sheet1.Cells(k, 6).Value) + Val(spr80GB_Sheet1.Cells(k, 7).Value)
                    spr80GB_Sheet1.Cells(k, 9).Value = Val(dt.Rows(i)("DonationDeductibleAmt").ToString)
                    k = k + 1

                ' Only this exact text reaches the 80GC grid. Any other wording of a
                ' percentage-based donation falls through unmatched.
                Case "Donations deductible 100% of Qualifying amount"

                    If l >= spr80GC_Sheet1.RowCount Then
                        spr80GC_Sheet1.RowCount += 1
                    End If

                    spr80GC_Sheet1.Cells(l, 0).Text = IIf(IsDBNull(dt.Rows(i)("DonationFor")), "", dt.Rows(i)("DonationFor"))
                    spr80GC_Sheet1.Cells(l, 1).Text = IIf(IsDBNull(dt.Rows(i)("Address1")), "", dt.Rows(i)("Address1"))
                    spr80GC_Sheet1.Cells(l, 2).Text = IIf(IsDBNull(dt.Rows(i)("City")), "", dt.Rows(i)("City"))
                    spr80GC_Sheet1.Cells(l, 3).Text = IIf(IsDBNull(dt.Rows(i)("State")), "", dt.Rows(i)("State"))
                    spr80GC_Sheet1.Cells(l, 4).Text = IIf(IsDBNull(dt.Rows(i)("PinCode")), "", dt.Rows(i)("PinCode"))
                    spr80GC_Sheet1.Cells(l, 5).Text = IIf(IsDBNull(dt.Rows(i)("PAN")), "", dt.Rows(i)("PAN"))
                    spr80GC_Sheet1.Cells(l, 6).Value = Val(dt.Rows(i)("CashDonation").ToString)
                    spr80GC_Sheet1.Cells(l, 7).Value = Val(dt.Rows(i)("DonationAmt").ToString) - Val(dt.Rows(i)("CashDonation").ToString)
                    spr80GC_Sheet1.Cells(l, 8).Value = Val(spr80GC_Sheet1.Cells(l, 6).Value) + Val(spr80GC_Sheet1.Cells(l, 7).Value)
                    spr80GC_Sheet1.Cells(l, 9).Value = Val(dt.Rows(i)("DonationDeductibleAmt").ToString)

                    l = l + 1

                Case "Donations deductible 50% of Qualifying amount"

                    If m >= spr80GD_Sheet1.RowCount Then
                        spr80GD_Sheet1.RowCount += 1
                    End If

                    spr80GD_Sheet1.Cells(m, 0).Text = dt.Rows(i)("DonationFor").ToString
                    spr80GD_Sheet1.Cells(m, 1).Text = dt.Rows(i)("Address1").ToString
                    spr80GD_Sheet1.Cells(m, 2).Text = dt.Rows(i)("City").ToString
                    spr80GD_Sheet1.Cells(m, 3).Text = dt.Rows(i)("State").ToString
                    spr80GD_Sheet1.Cells(m, 4).Text = dt.Rows(i)("PinCode").ToString
                    spr80GD_Sheet1.Cells(m, 5).Text = dt.Rows(i)("PAN").ToString
                    spr80GD_Sheet1.Cells(m, 6).Value = Val(dt.Rows(i)("CashDonation").ToString)
                    spr80GD_Sheet1.Cells(m, 7).Value = Val(dt.Rows(i)("DonationAmt").ToString) - Val(dt.Rows(i)("CashDonation").ToString)
                    spr80GD_Sheet1.Cells(m, 8).Value = Val(spr80GD_Sheet1.Cells(m, 6).Value) + Val(spr80GD_Sheet1.Cells(m, 7).Value)
                    spr80GD_Sheet1.Cells(m, 9).Value = Val(dt.Rows(i)("DonationDeductibleAmt").ToString)

                    m = m + 1

            End Select
        Next
        ' Each handler runs with Nothing for both sender and e. Whatever they do must therefore
        ' not rely on those arguments.
        spr80GB_Change(Nothing, Nothing)
        spr80GA_Change(Nothing, Nothing)
        spr80GC_Change(Nothing, Nothing)
        spr80GD_Change(Nothing, Nothing)

        ' The 80GGA rows come from their own table, with the same assessee and year filter.
        strsql = "select * from Donation80GGA where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "'"
        dt = New DataTable
        dt = Connect.GetTable(strsql)

        For i = 0 To dt.Rows.Count - 1

            ' Comparing against RowCount minus one adds a row as soon as i reaches the last
            ' existing row. After filling row i the sheet has at least i plus two rows, so a row
            ' always remains below the last filled one.
            If i >= spr80GGA_Sheet1.RowCount - 1 Then
                spr80GGA_Sheet1.RowCount += 1
            End If
            ' Unlike the other grids, this one keeps the donation name in its own column. Its
            ' amounts are copied as text exactly as stored, without Val or any recalculation.
            spr80GGA_Sheet1.Cells(i, 0).Text = dt.Rows(i)("strDonation").ToString
            spr80GGA_Sheet1.Cells(i, 1).Text = dt.Rows(i)("DonationFor").ToString
            spr80GGA_Sheet1.Cells(i, 2).Text = dt.Rows(i)("Address1").ToString
            spr80GGA_Sheet1.Cells(i, 3).Text = dt.Rows(i)("City").ToString
            spr80GGA_Sheet1.Cells(i, 4).Text = dt.Rows(i)("State").ToString
            spr80GGA_Sheet1.Cells(i, 5).Text = dt.Rows(i)("PinCode").ToString
            spr80GGA_Sheet1.Cells(i, 6).Text = dt.Rows(i)("PAN").ToString
            spr80GGA_Sheet1.Cells(i, 7).Text = dt.Rows(i)("CashDonation").ToString
            spr80GGA_Sheet1.Cells(i, 8).Text = dt.Rows(i)("DonationAmt").ToString
            spr80GGA_Sheet1.Cells(i, 9).Text = dt.Rows(i)("DonationTotal").ToString
            spr80GGA_Sheet1.Cells(i, 10).Text = dt.Rows(i)("DonationEligible").ToString
        Next

        ' This runs once after the loop, even when no 80GGA rows were found.
        spr80GGA_Change(Nothing, Nothing)


    End Sub

    Private Sub PicFillFrmComputation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicFillFrmComputation.Click
        Cursor = Cursors.WaitCursor

        ' The form is cleared before filling so that values from an earlier assessee or fill are
        ' not left behind.
        ClearForm()
        FillFromDataBase()

        txtAcknowNo.Text = strAckNo
        ' The stored acknowledgement date is copied only when it parses as a date, so invalid text
        ' never reaches the return date box.
        If IsDate(strAckDate) Then txtRetDate.Text = strAckDate
        Cursor = Cursors.Default
        lblFillFrom.Text = "Filled From Computation"
        lblFillFrom.ForeColor = Color.Blue
        Cursor = Cursors.Default

    End Sub

    Private Sub PicSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicSave.Click
        On Error GoTo Err_Handler

        ' The flag is set before any check and is reset only at the end of a completed save.
        blnSaveReturn = True

        ' This is a plain string comparison. It orders correctly because years share the "YYYY-YY"
        ' form: "2020-21" is below "2021-22", while "2021-22" and later stop here.
        If strAY >= "2021-22" Then
            OldITRMsg()
            Exit Sub
        End If

        ' Without a shared folder there is nowhere to write the file, so the save stops before any
        ' path is built.
        If DBPath = "" Then
            MsgBox("Please give shared folder path in Application Settings.After that Click here to Save Data.")
            Exit Sub
        End If


        Dim strPath As String
        ' The return type adds a one-letter suffix that keeps each kind of return in its own file.
        ' For example, assessee 12, year "2020-21" and Revised give DBPath\ITR\ITR-1 12 2020-21R,
        ' with no extension.
        If cboReturnType.Text = "Revised" Then
            strPath = DBPath & "\ITR\ITR-1 " & intAssesseeNo & " " & strAY & "R"
        ElseIf cboReturnType.Text = "Rectification" Then
            strPath = DBPath & "\ITR\ITR-1 " & intAssesseeNo & " " & strAY & "I"
        ElseIf cboReturnType.Text = "Defective Return u/s139(9)" Then
            strPath = DBPath & "\ITR\ITR-1 " & intAssesseeNo & " " & strAY & "D"
        Else
            strPath = DBPath & "\ITR\ITR-1 " & intAssesseeNo & " " & strAY
        End If

        Dim strFolderPath As String
        strFolderPath = DBPath & "\ITR"

        ' The ITR subfolder is created on the first save so the file write below has a folder to
        ' go into.
        If Not FileIO.FileSystem.DirectoryExists(strFolderPath) Then
            FileIO.FileSystem.CreateDirectory(strFolderPath)
        End If

        ' Any earlier file for the same assessee, year and return type is removed first, so
        ' GenerateXML writes a new file.
        If FileIO.FileSystem.FileExists(strPath) = True Then
            FileIO.FileSystem.DeleteFile(strPath)
        End If

        Dim blnResult As Boolean
        blnResult = GenerateXML(strPath)

        If blnResult = False Then
            ShowErrorMessage("")
        End If

        ' The database copy is made from the file just written at strPath.
        If blnSaveinDB Then

            Dim newobj As New clsSaveXMLtoDB
            newobj.savefilestoDB("ITR1", strPath)
        End If

        lblFillFrom.Text = "Form Saved"
        lblFillFrom.ForeColor = Color.Red

        blnSaveReturn = False

Exit_Handler:

        Exit Sub

' Any runtime error in the save jumps here. It is logged under the procedure name and then
' reported.
Err_Handler:

        Dim strProcedure As String
        strProcedure = "frmITR1 - PicSave_Click()"
        ClsError.LogError(strProcedure)
        ClsError.ReportErrors()
        ' Resume clears the error and leaves through Exit_Handler. The success label and the flag
        ' reset are therefore skipped.
        Resume Exit_Handler

    End Sub
End Class
