' Fills and saves part of the ITR-1 return form. FillDonations reads the assessee's donation rows
' for the current assessment year and sorts each row by its donation category into one of four
' grids. It then loads a second donation table into a fifth grid and runs each grid's change
' handler. The fill-from-computation click clears the form, reloads it from the database and
' copies in the shared acknowledgement number and date. The save click builds a file path from the
' shared folder path, assessee number, year and return type, writes the XML there and can also
' store it in the database.
Option Strict Off
Option Explicit On
Partial Public Class frmITR1_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads two donation tables into the five donation grids. It expects intAssesseeNo and strAY
    ''' to be set already, because both queries filter on them.
    ''' </summary>
    Private Sub FillDonations()
        Dim rsFill As New DataTable
        ' Each CashRowCnt counter is both the number of rows written so far to its grid and the
        ' index of that grid's next row, so the four grids fill independently of the loop index i.
        Dim i, TotalRows, CashRowCntA, CashRowCntB, CashRowCntC, CashRowCntD As Integer

        CashRowCntA = 0
        CashRowCntB = 0
        CashRowCntC = 0
        CashRowCntD = 0

        ' Single quotes in the year are doubled so the year stays inside the SQL string literal.
        ' The assessee number is numeric and is concatenated without quotes.
        strsql = "select * from Donation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "'"
        rsFill = Connect.GetTable(strsql)

        ' With no rows the loop is skipped, but the change handlers below still run.
        If rsFill.Rows.Count > 0 Then
            TotalRows = rsFill.Rows.Count - 1
            For i = 0 To TotalRows
                ' A null category becomes an empty string through ToString. Because "" is in the
                ' first Case list, blank or null categories go to the first grid. Categories that
                ' match no Case are skipped and appear in no grid.
                Select Case rsFill.Rows(i)!strDonation.ToString
                    Case "National Defence Fund", "Maharashtra Chief Minister's Relief Fund", "Prime Minister's National Relief Fund",
                    "Prime Minister's Armenia Earthquake Relief Fund", "National Foundation for Communal Harmony",
                    "Approved University or Educational Institution of National Eminence",
                    "Africa (Public Contribution-India) Fund", "Donations having no monitory ceiling", "Chief Minister Relief Fund",
                    "Clean Ganga Fund", "", "National Children's Fund", "Zila Saksharta Samiti",
                    "National Blood Transfusion Council and State Council for Blood Transfusion",
                    "State Govt for the Medical Relief to the poor", "Central Welfare Fund of the Air Force",
                    "Central Welfare Fund of the Indian Naval Benevolent", "Central Welfare Fund of the Army",
                    "Andhra Pradesh Chief Minister Cyclone Relief Fund", "National Illness Assistance Fund",
                    "Lieutenant Govt Relief Fund", "National Sport Fund",
                    "National Cultural Fund", "Technology Development and Application Fund", "Swachh Bharat Kosh",
                    "National fund for control of Drug Abuse"

                        ' The grid grows by one row only when the counter reaches its current row
                        ' count. Rows that already exist are overwritten in place, and rows past
                        ' the last one written are left untouched here.
                        If CashRowCntA >= spr80GA_Sheet1.RowCount Then
                            spr80GA_Sheet1.RowCount += 1
                        End If
                        spr80GA_Sheet1.Cells(CashRowCntA, 0).Text = rsFill.Rows(i)!DonationFor.ToString
                        spr80GA_Sheet1.Cells(CashRowCntA, 1).Text = rsFill.Rows(i)!Address1.ToString
                        spr80GA_Sheet1.Cells(CashRowCntA, 2).Text = rsFill.Rows(i)!City.ToString
                        spr80GA_Sheet1.Cells(CashRowCntA, 3).Text = rsFill.Rows(i)!State.ToString
                        spr80GA_Sheet1.Cells(CashRowCntA, 4).Text = rsFill.Rows(i)!PinCode.ToString
                        spr80GA_Sheet1.Cells(CashRowCntA, 5).Text = rsFill.Rows(i)!PAN.ToString
                        ' Val turns empty or non-numeric text into 0, so missing amounts count as
                        ' zero. For example, DonationAmt 5000 with CashDonation 2000 gives 2000
                        ' here, 3000 in column 7 and 5000 in column 8.
                        spr80GA_Sheet1.Cells(CashRowCntA, 6).Value = Val(rsFill.Rows(i)!CashDonation.ToString)
                        spr80GA_Sheet1.Cells(CashRowCntA, 7).Value = Val(rsFill.Rows(i)!DonationAmt.ToString) - Val(rsFill.Rows(i)!CashDonation.ToString)
                        ' Column 8 is rebuilt from the two cells just written, so it always equals
                        ' the cash part plus the non-cash part, which is DonationAmt.
                        spr80GA_Sheet1.Cells(CashRowCntA, 8).Value = Val(spr80GA_Sheet1.Cells(CashRowCntA, 6).Value) + Val(spr80GA_Sheet1.Cells(CashRowCntA, 7).Value)
                        spr80GA_Sheet1.Cells(CashRowCntA, 9).Value = Val(rsFill.Rows(i)!DonationDeductibleAmt.ToString)
                        CashRowCntA = CashRowCntA + 1
                    Case "Prime Minister's Drought Relief Fund", "Jawaharlal Nehru Memorial Fund", "Indira Gandhi Memorial Trust", "Rajiv Gandhi Foundation"
                        If CashRowCntB >= spr80GB_Sheet1.RowCount Then
                            spr80GB_Sheet1.RowCount += 1
                        End If
                        ' IIf evaluates both branches. Here it gives the same empty string for
                        ' nulls that ToString gives in the first and last groups.
                        spr80GB_Sheet1.Cells(CashRowCntB, 0).Text = IIf(IsDBNull(rsFill.Rows(i)!DonationFor), "", rsFill.Rows(i)!DonationFor)
                        spr80GB_Sheet1.Cells(CashRowCntB, 1).Text = IIf(IsDBNull(rsFill.Rows(i)!Address1), "", rsFill.Rows(i)!Address1)
                        spr80GB_Sheet1.Cells(CashRowCntB, 2).Text = IIf(IsDBNull(rsFill.Rows(i)!City), "", rsFill.Rows(i)!City)
                        spr80GB_Sheet1.Cells(CashRowCntB, 3).Text = IIf(IsDBNull(rsFill.Rows(i)!State), "", rsFill.Rows(i)!State)
                        spr80GB_Sheet1.Cells(CashRowCntB, 4).Text = IIf(IsDBNull(rsFill.Rows(i)!PinCode), "", rsFill.Rows(i)!PinCode)
                        spr80GB_Sheet1.Cells(CashRowCntB, 5).Text = IIf(IsDBNull(rsFill.Rows(i)!PAN), "", rsFill.Rows(i)!PAN)
                        spr80GB_Sheet1.Cells(CashRowCntB, 6).Value = Val(rsFill.Rows(i)!CashDonation.ToString)
                        spr80GB_Sheet1.Cells(CashRowCntB, 7).Value = Val(rsFill.Rows(i)!DonationAmt.ToString) - Val(rsFill.Rows(i)!CashDonation.ToString)
                        spr80GB_Sheet1.Cells(CashRowCntB, 8).Value = Val(spr80GB_Sheet1.Cells(CashRowCntB, 6).Value) + Val(spr80GB_Sheet1.Cells(CashRowCntB, 7).Value)
                        spr80GB_Sheet1.Cells(CashRowCntB, 9).Value = Val(rsFill.Rows(i)!DonationDeductibleAmt.ToString)

                        CashRowCntB = CashRowCntB + 1
                    Case "Donations deductible 100% of Qualifying amount"
                        If CashRowCntC >= spr80GC_Sheet1.RowCount Then
                            spr80GC_Sheet1.RowCount += 1
                        End If
                        spr80GC_Sheet1.Cells(CashRowCntC, 0).Text = IIf(IsDBNull(rsFill.Rows(i)!DonationFor), "", rsFill.Rows(i)!DonationFor)
                        spr80GC_Sheet1.Cells(CashRowCntC, 1).Text = IIf(IsDBNull(rsFill.Rows(i)!Address1), "", rsFill.Rows(i)!Address1)
                        spr80GC_Sheet1.Cells(CashRowCntC, 2).Text = IIf(IsDBNull(rsFill.Rows(i)!City), "", rsFill.Rows(i)!City)
                        spr80GC_Sheet1.Cells(CashRowCntC, 3).Text = IIf(IsDBNull(rsFill.Rows(i)!State), "", rsFill.Rows(i)!State)
                        spr80GC_Sheet1.Cells(CashRowCntC, 4).Text = IIf(IsDBNull(rsFill.Rows(i)!PinCode), "", rsFill.Rows(i)!PinCode)
                        spr80GC_Sheet1.Cells(CashRowCntC, 5).Text = IIf(IsDBNull(rsFill.Rows(i)!PAN), "", rsFill.Rows(i)!PAN)
                        spr80GC_Sheet1.Cells(CashRowCntC, 6).Value = Val(rsFill.Rows(i)!CashDonation.ToString)
                        spr80GC_Sheet1.Cells(CashRowCntC, 7).Value = Val(rsFill.Rows(i)!DonationAmt.ToString) - Val(rsFill.Rows(i)!CashDonation.ToString)
                        spr80GC_Sheet1.Cells(CashRowCntC, 8).Value = Val(spr80GC_Sheet1.Cells(CashRowCntC, 6).Value) + Val(spr80GC_Sheet1.Cells(CashRowCntC, 7).Value)
                        spr80GC_Sheet1.Cells(CashRowCntC, 9).Value = Val(rsFill.Rows(i)!DonationDeductibleAmt.ToString)

                        CashRowCntC = CashRowCntC + 1
                    Case "Donations deductible 50% of Qualifying amount"
                        If CashRowCntD >= spr80GD_Sheet1.RowCount Then spr80GD_Sheet1.RowCount += 1

                        spr80GD_Sheet1.Cells(CashRowCntD, 0).Text = rsFill.Rows(i)!DonationFor.ToString
                        spr80GD_Sheet1.Cells(CashRowCntD, 1).Text = rsFill.Rows(i)!Address1.ToString
                        spr80GD_Sheet1.Cells(CashRowCntD, 2).Text = rsFill.Rows(i)!City.ToString
                        spr80GD_Sheet1.Cells(CashRowCntD, 3).Text = rsFill.Rows(i)!State.ToString
                        spr80GD_Sheet1.Cells(CashRowCntD, 4).Text = rsFill.Rows(i)!PinCode.ToString
                        spr80GD_Sheet1.Cells(CashRowCntD, 5).Text = rsFill.Rows(i)!PAN.ToString
                        spr80GD_Sheet1.Cells(CashRowCntD, 6).Value = Val(rsFill.Rows(i)!CashDonation.ToString)
                        spr80GD_Sheet1.Cells(CashRowCntD, 7).Value = Val(rsFill.Rows(i)!DonationAmt.ToString) - Val(rsFill.Rows(i)!CashDonation.ToString)
                        spr80GD_Sheet1.Cells(CashRowCntD, 8).Value = Val(spr80GD_Sheet1.Cells(CashRowCntD, 6).Value) + Val(spr80GD_Sheet1.Cells(CashRowCntD, 7).Value)
                        spr80GD_Sheet1.Cells(CashRowCntD, 9).Value = Val(rsFill.Rows(i)!DonationDeductibleAmt.ToString)

                        CashRowCntD = CashRowCntD + 1
                End Select
            Next
        End If
        ' Each grid's change handler is called once after all rows are written, not once per row.
        ' It is passed Nothing for both sender and event arguments.
        spr80GB_Change(Nothing, Nothing)
        spr80GA_Change(Nothing, Nothing)
        spr80GC_Change(Nothing, Nothing)
        spr80GD_Change(Nothing, Nothing)

        ' The second table is filtered the same way but is not split by category. Every row goes
        ' to one grid, with its category kept in column 0.
        strsql = "select * from Donation80GGA where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "'"
        rsFill = New DataTable
        rsFill = Connect.GetTable(strsql)

        ' The loop index is used directly as the grid row, because all rows land in the same grid.
        For i = 0 To rsFill.Rows.Count - 1
            If i >= spr80GGA_Sheet1.RowCount - 1 Then spr80GGA_Sheet1.RowCount += 1

            spr80GGA_Sheet1.Cells(i, 0).Text = rsFill.Rows(i)!strDonation.ToString
            spr80GGA_Sheet1.Cells(i, 1).Text = rsFill.Rows(i)!DonationFor.ToString
            spr80GGA_Sheet1.Cells(i, 2).Text = rsFill.Rows(i)!Address1.ToString
            spr80GGA_Sheet1.Cells(i, 3).Text = rsFill.Rows(i)!City.ToString
            spr80GGA_Sheet1.Cells(i, 4).Text = rsFill.Rows(i)!State.ToString
            spr80GGA_Sheet1.Cells(i, 5).Text = rsFill.Rows(i)!PinCode.ToString
            spr80GGA_Sheet1.Cells(i, 6).Text = rsFill.Rows(i)!PAN.ToString
            ' Amounts in this grid are written as raw Text without Val, unlike the Value cells of
            ' the four category grids.
            spr80GGA_Sheet1.Cells(i, 7).Text = rsFill.Rows(i)!CashDonation.ToString
            spr80GGA_Sheet1.Cells(i, 8).Text = rsFill.Rows(i)!DonationAmt.ToString
            spr80GGA_Sheet1.Cells(i, 9).Text = rsFill.Rows(i)!DonationTotal.ToString
            spr80GGA_Sheet1.Cells(i, 10).Text = rsFill.Rows(i)!DonationEligible.ToString
        Next

        ' Runs only after every row of the second table has been written.
        spr80GGA_Change(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Rebuilds the form from stored data. ClearForm runs first so values from an earlier fill do
    ''' not survive where FillFromDataBase writes nothing.
    ''' </summary>
    Private Sub PicFillFrmComputation_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PicFillFrmComputation.Click
        Me.Cursor = Cursors.WaitCursor
        ClearForm()
        FillFromDataBase()
        txtAcknowNo.Text = strAckNo
        ' The acknowledgement date is copied only when it parses as a date, so a blank or
        ' malformed value leaves the return date box as ClearForm left it.
        If IsDate(strAckDate) Then
            txtRetDate.Text = strAckDate
        End If
        Me.Cursor = Cursors.Default
        lblFillFrom.Text = "Filled From Computation"
        lblFillFrom.ForeColor = Color.Blue
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Writes the return to an XML file under the shared folder. Any runtime error jumps to
    ''' EventErr, which logs it and ends the handler.
    ''' </summary>
    Private Sub PicSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PicSave.Click
        On Error GoTo EventErr

        ' Set at the start and cleared only once the save completes. The early exits and the error
        ' path leave it True.
        blnSaveReturn = True
        ' This is a string comparison. It works because years use the fixed "yyyy-yy" form, so
        ' "2019-20" sorts before "2020-21" and passes, while "2020-21" and later stop here.
        If strAY >= "2020-21" Then
            MsgBox("Retun form in Old Format of AY 2019-20. New ITR form for AY 2020-21 is not yet Notified from DIT. Once it notified, will be updated in s/w. ", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' Without a shared folder path there is nowhere to write the file.
        If DBPath = "" Then
            MsgBox("Please give shared folder path in Application Settings.After that Click here to Save Data.")
            Exit Sub
        End If

        Dim strPath As String
        ' The return type adds a one-letter suffix: Revised adds R, Rectification adds I,
        ' Defective adds D, and any other type adds none. For example, assessee 12, year 2019-20,
        ' Revised gives DBPath & "\ITR\ITR-1 12 2019-20R".
        If cboReturnType.Text = "Revised" Then
            strPath = DBPath & "\ITR\ITR-1 " & intAssesseeNo & " " & strAY & "R"
        ElseIf cboReturnType.Text = "Rectification" Then
            strPath = DBPath & "\ITR\ITR-1 " & intAssesseeNo & " " & strAY & "I"
        ElseIf cboReturnType.Text = "Defective Return u/s139(9)" Then
            strPath = DBPath & "\ITR\ITR-1 " & intAssesseeNo & " " & strAY & "D"
        Else
            strPath = DBPath & "\ITR\ITR-1 " & intAssesseeNo & " " & strAY
        End If

        Dim folderName As String = DBPath & "\ITR"
        ' Creates the ITR subfolder on first save, so the file write below does not fail on a
        ' missing directory.
        If (FileIO.FileSystem.DirectoryExists(folderName) = False) Then
            FileIO.FileSystem.CreateDirectory(folderName)
        End If

        ' Any earlier file for the same assessee, year and type is deleted, so each save replaces
        ' the previous one.
        If (FileIO.FileSystem.FileExists(strPath) = True) Then
            FileIO.FileSystem.DeleteFile(strPath)
        End If
        GenerateXML(strPath)

        ' Storing in the database happens after the file is written and reads from the same path,
        ' under the "ITR1" form key.
        If blnSaveinDB = True Then
            Dim saveDB As New clsSaveXMLtoDB
            saveDB.savefilestoDB("ITR1", strPath)
        End If

        lblFillFrom.Text = "Form Saved"
        lblFillFrom.ForeColor = Color.Red
        blnSaveReturn = False

EventExit:
        Exit Sub
' Logs the fixed handler name as context, reports the errors, then resumes at EventExit so the
' handler returns normally.
EventErr:
        Dim strError As String = "frmITR1 - PicSave_Click()"
        ClsError.LogError(strError)

        ClsError.ReportErrors()
        Resume EventExit
    End Sub

End Class
