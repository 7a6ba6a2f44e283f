' Fills four donation grids from an assessee's donation rows for the current assessment year and
' saves the return as an XML file. FillDonations routes each row to one grid by its donation type,
' adding grid rows as needed. It then invokes each grid's change handler with no sender or event
' arguments. Saving builds a file name from the shared folder, assessee number, year and form
' type, replaces any existing file, writes the XML and can also store that file in the database.
Imports System.IO
Imports System.Math
Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True at the start of every save click, even when the save is then refused because of
    ''' the year.
    ''' </summary>
    Private blnSaveReturn As Boolean

#Region " Donations"
    ''' <summary>
    ''' Reads every Donation row for the current assessee and year and copies each into the grid
    ''' that its donation type belongs to.
    ''' </summary>
    Private Sub FillDonations()
        Dim dtTable As New DataTable
        Dim count As Integer
        ' Each counter is the next row to write in its own grid, so the four grids fill
        ' independently from row zero.
        Dim int80GI As Integer = 0
        Dim int80GII As Integer = 0
        Dim int80GIII As Integer = 0
        Dim int80GIV As Integer = 0
        Dim strDonationType As String

        ' The year is quoted with any single quote doubled, while the assessee number is inserted
        ' as a bare number.
        strsql = "select * from Donation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "'"
        dtTable = Connect.GetTable(strsql)

        If dtTable.Rows.Count > 0 Then
            For count = 0 To dtTable.Rows.Count - 1
                ' A null donation type becomes an empty string, and the empty string is listed in
                ' the first case group, so such rows land in the 80GA grid.
                strDonationType = IIf(IsDBNull(dtTable.Rows(count).Item("strDonation")) = True, "", dtTable.Rows(count).Item("strDonation"))
                ' A donation type that matches none of the case lists is skipped, and no grid row
                ' is written for it.
                Select Case strDonationType
                    ' These types go to the 80GA grid, which also takes rows whose type is blank
                    ' or null.
                    Case "National Defence Fund", "Maharashtra Chief Minister's Relief Fund", _
                            "Prime Minister's National Relief Fund", "Prime Minister's Armenia Earthquake Relief Fund", _
                            "National Foundation for Communal Harmony", "Approved University or Educational Institution of National Eminence", _
                            "Africa (Public Contribution-India) Fund", "Donations having no monitory ceiling", _
                            "Chief Minister Relief Fund", "Clean Ganga Fund", "", "National Children's Fund", _
                            "Zila Saksharta Samiti", "National Blood Transfusion Council and State Council for Blood Transfusion", _
                            "State Govt for the Medical Relief to the poor", "Central Welfare Fund of the Air Force", _
                            "Central Welfare Fund of the Indian Naval Benevolent", "Central Welfare Fund of the Army", _
                            "Andhra Pradesh Chief Minister Cyclone Relief Fund", "National Illness Assistance Fund", _
                            "Lieutenant Govt Relief Fund", "National Sport Fund", "National Cultural Fund", _
                            "Technology Development and Application Fund", "Swachh Bharat Kosh", "National fund for control of Drug Abuse"

                        ' The grid grows by one row only when the counter reaches its current row
                        ' count; for example, a grid with 3 rows gets a fourth row when the fourth
                        ' matching record arrives at index 3.
                        If int80GI >= spr80GA_Sheet1.RowCount Then
                            spr80GA_Sheet1.RowCount += 1
                        End If
                        spr80GA_Sheet1.Cells(int80GI, 0).Text = IIf(IsDBNull(dtTable.Rows(count).Item("DonationFor")) = True, "", dtTable.Rows(count).Item("DonationFor"))
                        spr80GA_Sheet1.Cells(int80GI, 1).Text = IIf(IsDBNull(dtTable.Rows(count).Item("Address1")) = True, "", dtTable.Rows(count).Item("Address1"))
                        spr80GA_Sheet1.Cells(int80GI, 2).Text = IIf(IsDBNull(dtTable.Rows(count).Item("City")) = True, "", dtTable.Rows(count).Item("City"))
                        spr80GA_Sheet1.Cells(int80GI, 3).Text = IIf(IsDBNull(dtTable.Rows(count).Item("State")) = True, "", dtTable.Rows(count).Item("State"))
                        spr80GA_Sheet1.Cells(int80GI, 4).Text = IIf(IsDBNull(dtTable.Rows(count).Item("PinCode")) = True, "", dtTable.Rows(count).Item("PinCode"))
                        spr80GA_Sheet1.Cells(int80GI, 5).Text = IIf(IsDBNull(dtTable.Rows(count).Item("PAN")) = True, "", dtTable.Rows(count).Item("PAN"))
                        ' Null amounts become 0, and Val reads any leading numeric part of the
                        ' stored value, so a non-numeric value gives 0.
                        spr80GA_Sheet1.Cells(int80GI, 6).Value = Val(IIf(IsDBNull(dtTable.Rows(count).Item("DonationAmt")) = True, 0, dtTable.Rows(count).Item("DonationAmt")))
                        spr80GA_Sheet1.Cells(int80GI, 7).Value = Val(IIf(IsDBNull(dtTable.Rows(count).Item("DonationDeductibleAmt")) = True, 0, dtTable.Rows(count).Item("DonationDeductibleAmt")))
                        int80GI += 1

                    ' These four named funds go to the 80GB grid, using the same eight columns and
                    ' the same row-growth rule as 80GA.
                    Case "Jawaharlal Nehru Memorial Fund", "Indira Gandhi Memorial Trust", "Rajiv Gandhi Foundation", "Prime Minister's Drought Relief Fund"
                        If int80GII >= spr80GB_Sheet1.RowCount Then
                            spr80GB_Sheet1.RowCount += 1
                        End If
                        spr80GB_Sheet1.Cells(int80GII, 0).Text = IIf(IsDBNull(dtTable.Rows(count).Item("DonationFor")) = True, "", dtTable.Rows(count).Item("DonationFor"))
                        spr80GB_Sheet1.Cells(int80GII, 1).Text = IIf(IsDBNull(dtTable.Rows(count).Item("Address1")) = True, "", dtTable.Rows(count).Item("Address1"))
                        spr80GB_Sheet1.Cells(int80GII, 2).Text = IIf(IsDBNull(dtTable.Rows(count).Item("City")) = True, "", dtTable.Rows(count).Item("City"))
                        spr80GB_Sheet1.Cells(int80GII, 3).Text = IIf(IsDBNull(dtTable.Rows(count).Item("State")) = True, "", dtTable.Rows(count).Item("State"))
                        spr80GB_Sheet1.Cells(int80GII, 4).Text = IIf(IsDBNull(dtTable.Rows(count).Item("PinCode")) = True, "", dtTable.Rows(count).Item("PinCode"))
                        spr80GB_Sheet1.Cells(int80GII, 5).Text = IIf(IsDBNull(dtTable.Rows(count).Item("PAN")) = True, "", dtTable.Rows(count).Item("PAN"))
                        spr80GB_Sheet1.Cells(int80GII, 6).Value = Val(IIf(IsDBNull(dtTable.Rows(count).Item("DonationAmt")) = True, 0, dtTable.Rows(count).Item("DonationAmt")))
                        spr80GB_Sheet1.Cells(int80GII, 7).Value = Val(IIf(IsDBNull(dtTable.Rows(count).Item("DonationDeductibleAmt")) = True, 0, dtTable.Rows(count).Item("DonationDeductibleAmt")))
                        int80GII += 1

                    ' Only this exact type string fills the 80GC grid.
                    Case "Donations deductible 100% of Qualifying amount"
                        If int80GIII >= spr80GC_Sheet1.RowCount Then
                            spr80GC_Sheet1.RowCount += 1
                        End If
                        spr80GC_Sheet1.Cells(int80GIII, 0).Text = IIf(IsDBNull(dtTable.Rows(count).Item("DonationFor")) = True, "", dtTable.Rows(count).Item("DonationFor"))
                        spr80GC_Sheet1.Cells(int80GIII, 1).Text = IIf(IsDBNull(dtTable.Rows(count).Item("Address1")) = True, "", dtTable.Rows(count).Item("Address1"))
                        spr80GC_Sheet1.Cells(int80GIII, 2).Text = IIf(IsDBNull(dtTable.Rows(count).Item("City")) = True, "", dtTable.Rows(count).Item("City"))
                        spr80GC_Sheet1.Cells(int80GIII, 3).Text = IIf(IsDBNull(dtTable.Rows(count).Item("State")) = True, "", dtTable.Rows(count).Item("State"))
                        spr80GC_Sheet1.Cells(int80GIII, 4).Text = IIf(IsDBNull(dtTable.Rows(count).Item("PinCode")) = True, "", dtTable.Rows(count).Item("PinCode"))
                        spr80GC_Sheet1.Cells(int80GIII, 5).Text = IIf(IsDBNull(dtTable.Rows(count).Item("PAN")) = True, "", dtTable.Rows(count).Item("PAN"))
                        spr80GC_Sheet1.Cells(int80GIII, 6).Value = Val(IIf(IsDBNull(dtTable.Rows(count).Item("DonationAmt")) = True, 0, dtTable.Rows(count).Item("DonationAmt")))
                        spr80GC_Sheet1.Cells(int80GIII, 7).Value = Val(IIf(IsDBNull(dtTable.Rows(count).Item("DonationDeductibleAmt")) = True, 0, dtTable.Rows(count).Item("DonationDeductibleAmt")))
                        int80GIII += 1
                    ' Only this exact type string fills the 80GD grid.
                    Case "Donations deductible 50% of Qualifying amount"
                        If int80GIV >= spr80GD_Sheet1.RowCount Then
                            spr80GD_Sheet1.RowCount += 1
                        End If
                        spr80GD_Sheet1.Cells(int80GIV, 0).Text = IIf(IsDBNull(dtTable.Rows(count).Item("DonationFor")) = True, "", dtTable.Rows(count).Item("DonationFor"))
                        spr80GD_Sheet1.Cells(int80GIV, 1).Text = IIf(IsDBNull(dtTable.Rows(count).Item("Address1")) = True, "", dtTable.Rows(count).Item("Address1"))
                        spr80GD_Sheet1.Cells(int80GIV, 2).Text = IIf(IsDBNull(dtTable.Rows(count).Item("City")) = True, "", dtTable.Rows(count).Item("City"))
                        spr80GD_Sheet1.Cells(int80GIV, 3).Text = IIf(IsDBNull(dtTable.Rows(count).Item("State")) = True, "", dtTable.Rows(count).Item("State"))
                        spr80GD_Sheet1.Cells(int80GIV, 4).Text = IIf(IsDBNull(dtTable.Rows(count).Item("PinCode")) = True, "", dtTable.Rows(count).Item("PinCode"))
                        spr80GD_Sheet1.Cells(int80GIV, 5).Text = IIf(IsDBNull(dtTable.Rows(count).Item("PAN")) = True, "", dtTable.Rows(count).Item("PAN"))
                        spr80GD_Sheet1.Cells(int80GIV, 6).Value = Val(IIf(IsDBNull(dtTable.Rows(count).Item("DonationAmt")) = True, 0, dtTable.Rows(count).Item("DonationAmt")))
                        spr80GD_Sheet1.Cells(int80GIV, 7).Value = Val(IIf(IsDBNull(dtTable.Rows(count).Item("DonationDeductibleAmt")) = True, 0, dtTable.Rows(count).Item("DonationDeductibleAmt")))
                        int80GIV += 1
                End Select
            Next
        End If
        ' The handlers run even when no rows were found, in the order B, A, C, D, with Nothing for
        ' both arguments.
        spr80GB_Change(Nothing, Nothing)
        spr80GA_Change(Nothing, Nothing)
        spr80GC_Change(Nothing, Nothing)
        spr80GD_Change(Nothing, Nothing)
    End Sub
#End Region
    ''' <summary>
    ''' Writes the current return to an XML file under the shared folder and optionally stores it in
    ''' the database, updating the status label on success.
    ''' </summary>
    Private Sub PicSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PicSave.Click
        blnSaveReturn = True
        ' This is a string comparison, which works for years in the same "YYYY-YY" form; "2017-18"
        ' compares greater than "2016-17" and blocks saving, while "2015-16" does not.
        If txtAY.Text >= "2016-17" Then
            MsgBox("Return form For A.Y. 2016-17 is not notified." & vbCrLf & "We are providing the ITR Return Form temporarily for A.Y. 2016-17 in OLD Format. Hence this form will Not be Saved. New Form will be updated ASAP.", vbInformation)
        Else
            ' With no shared folder set, the method stops before any folder or file is touched.
            If DBPath = "" Then
                MsgBox("Please give shared folder path in Application Settings.After that Click here to Save Data.", vbOKOnly)
                Exit Sub
            End If
            Dim FName As String
            Dim dbfolder As String
            ' The form type adds a one-letter suffix to the file name, and any other form type
            ' gets none. For assessee 12, year 2015-16 and "Revised", the name is DBPath\ITR\ITR-4
            ' 12 2015-16R, with no extension.
            If cboFormType.Text = "Revised" Then
                FName = DBPath + "\ITR\ITR-4 " & intAssesseeNo & " " & strAY & "R"
            ElseIf cboFormType.Text = "Intimation u/s143(1)" Then
                FName = DBPath + "\ITR\ITR-4 " & intAssesseeNo & " " & strAY & "I"
            ElseIf cboFormType.Text = "Defective Return u/s139(9)" Then
                FName = DBPath + "\ITR\ITR-4 " & intAssesseeNo & " " & strAY & "D"
            Else
                FName = DBPath + "\ITR\ITR-4 " & intAssesseeNo & " " & strAY
            End If
            ' The ITR subfolder is created on first save so that the later file operations have a
            ' folder to write into.
            dbfolder = DBPath + "\ITR"
            If Not FileIO.FileSystem.DirectoryExists(dbfolder) Then
                FileIO.FileSystem.CreateDirectory(dbfolder)
            End If

            ' An existing file with the same name is deleted first, so each save replaces the
            ' earlier return of the same form type.
            If FileIO.FileSystem.FileExists(FName) = True Then
                FileIO.FileSystem.DeleteFile(FName)
            End If

            ' GenerateXML receives the full path built above and writes the return to it.
            GenerateXML(FName)

            ' The database copy is made only when blnSaveinDB is set, and it happens after the XML
            ' file is written, so that the file exists when savefilestoDB reads it.
            If blnSaveinDB = True Then
                Dim objData As New clsSaveXMLtoDB
                objData.savefilestoDB("ITR4", FName)
            End If
            ' The label changes only on the path that reached the save, not when the year check
            ' blocked it.
            lblFillFrom.Text = "Data Saved"
            lblFillFrom.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Runs the shared XML validation routine with argument 0.
    ''' </summary>
    Private Sub PicValidateData_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PicValidateData.Click
        CheckXMLFileForValidation(0)
    End Sub
End Class
