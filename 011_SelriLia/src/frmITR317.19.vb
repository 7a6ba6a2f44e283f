' Loads an assessee's donation records for the current assessment year into four grids and saves
' the return as a file. FillDonations sorts each database row into one of four grids by its
' donation name, then runs each grid's change handler once. The save handler builds a file name
' from the shared folder, assessee number, year and form type, and deletes any file already at
' that path. It then writes the file through GenerateXML and, when blnSaveinDB is set, also stores
' it through clsSaveXMLtoDB. The validate button passes 0 to CheckXMLFileForValidation.
Partial Public Class frmITR317
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True at the start of every save click, before the year and folder checks, so it stays
    ''' True even when nothing is written.
    ''' </summary>
    Dim blnSaveReturn As Boolean
    ''' <summary>
    ''' Reads the Donation rows for intAssesseeNo and strAY and writes each one into the next free
    ''' row of one grid, chosen by an exact match on strDonation. Rows with names outside all four
    ''' Case lists are skipped. Grids are filled from row 0 over any rows already there, and
    ''' RowCount is only ever increased.
    ''' </summary>
    Private Sub FillDonations()
        Dim dataset As DataTable = New DataTable
        Dim Sno, rowGD, rowGA, rowGB, rowGC As Integer
        ' Each counter is the next row index to write in its own grid, so the four grids fill
        ' independently of the order the records arrive in.
        rowGA = 0 : rowGB = 0 : rowGC = 0 : rowGD = 0
        ' Single quotes in strAY are doubled so the year stays one SQL string literal. The
        ' assessee number is numeric and is joined in as it is.
        strsql = "select * from Donation where AssesseeNo=" & intAssesseeNo.ToString() & " and AY='" & Replace(strAY, "'", "''") & "'"
        dataset = Connect.GetTable(strsql)
        If dataset.Rows.Count > 0 Then
            For Sno = 0 To dataset.Rows.Count - 1
                ' A null strDonation becomes "", and "" is in the first Case list, so donations
                ' with no name land in the 80GA grid.
                Select Case CStr(IIf(IsDBNull(dataset.Rows(Sno)("strDonation")) = True, "", dataset.Rows(Sno)("strDonation")))
                    Case "National Defence Fund", "Maharashtra Chief Minister's Relief Fund", "Prime Minister's National Relief Fund", "Prime Minister's Armenia Earthquake Relief Fund", "National Foundation for Communal Harmony", "Approved University or Educational Institution of National Eminence", "Africa (Public Contribution-India) Fund", "Donations having no monitory ceiling", "Chief Minister Relief Fund", "Clean Ganga Fund", "", "National Children's Fund", "Zila Saksharta Samiti", "National Blood Transfusion Council and State Council for Blood Transfusion", "State Govt for the Medical Relief to the poor", "Central Welfare Fund of the Air Force", "Central Welfare Fund of the Indian Naval Benevolent", "Central Welfare Fund of the Army", "Andhra Pradesh Chief Minister Cyclone Relief Fund", "National Illness Assistance Fund", "Lieutenant Govt Relief Fund", "National Sport Fund", "National Cultural Fund", "Technology Development and Application Fund", "Swachh Bharat Kosh", "National fund for control of Drug Abuse"
                        ' The grid grows by one row only when the counter reaches its current
                        ' size. For example, a grid with 3 rows gets a fourth matching record when
                        ' rowGA = 3, which is >= 3, so RowCount becomes 4 before row index 3 is
                        ' written.
                        If rowGA >= spr80GA_Sheet1.RowCount Then
                            spr80GA_Sheet1.RowCount += 1
                        End If
                        ' Columns 0 to 5 hold text fields, and a null becomes "". Columns 6 and 7
                        ' hold the donated and deductible amounts as numbers.
                        spr80GA_Sheet1.Cells(rowGA, 0).Text = IIf(IsDBNull(dataset.Rows(Sno)("DonationFor")), "", dataset.Rows(Sno)("DonationFor"))
                        spr80GA_Sheet1.Cells(rowGA, 1).Text = IIf(IsDBNull(dataset.Rows(Sno)("Address1")), "", dataset.Rows(Sno)("Address1"))
                        spr80GA_Sheet1.Cells(rowGA, 2).Text = IIf(IsDBNull(dataset.Rows(Sno)("City")), "", dataset.Rows(Sno)("City"))
                        spr80GA_Sheet1.Cells(rowGA, 3).Text = IIf(IsDBNull(dataset.Rows(Sno)("State")), "", dataset.Rows(Sno)("State"))
                        spr80GA_Sheet1.Cells(rowGA, 4).Text = IIf(IsDBNull(dataset.Rows(Sno)("PinCode")), "", dataset.Rows(Sno)("PinCode"))
                        spr80GA_Sheet1.Cells(rowGA, 5).Text = IIf(IsDBNull(dataset.Rows(Sno)("PAN")), "", dataset.Rows(Sno)("PAN"))
                        ' Val turns the stored amount into a number, and a null amount becomes 0.
                        spr80GA_Sheet1.Cells(rowGA, 6).Value = Val(IIf(IsDBNull(dataset.Rows(Sno)("DonationAmt")), 0, dataset.Rows(Sno)("DonationAmt")))
                        spr80GA_Sheet1.Cells(rowGA, 7).Value = Val(IIf(IsDBNull(dataset.Rows(Sno)("DonationDeductibleAmt")), 0, dataset.Rows(Sno)("DonationDeductibleAmt")))
                        rowGA = rowGA + 1
                    ' These four fund names go to the 80GB grid, using the same column layout as
                    ' 80GA.
                    Case "Prime Minister's Drought Relief Fund", "Jawaharlal Nehru Memorial Fund", "Indira Gandhi Memorial Trust", "Rajiv Gandhi Foundation"
                        If rowGB >= spr80GB_Sheet1.RowCount Then
                            spr80GB_Sheet1.RowCount += 1
                        End If
                        spr80GB_Sheet1.Cells(rowGB, 0).Text = IIf(IsDBNull(dataset.Rows(Sno)("DonationFor")), "", dataset.Rows(Sno)("DonationFor"))
                        spr80GB_Sheet1.Cells(rowGB, 1).Text = IIf(IsDBNull(dataset.Rows(Sno)("Address1")), "", dataset.Rows(Sno)("Address1"))
                        spr80GB_Sheet1.Cells(rowGB, 2).Text = IIf(IsDBNull(dataset.Rows(Sno)("City")), "", dataset.Rows(Sno)("City"))
                        spr80GB_Sheet1.Cells(rowGB, 3).Text = IIf(IsDBNull(dataset.Rows(Sno)("State")), "", dataset.Rows(Sno)("State"))
                        spr80GB_Sheet1.Cells(rowGB, 4).Text = IIf(IsDBNull(dataset.Rows(Sno)("PinCode")), "", dataset.Rows(Sno)("PinCode"))
                        spr80GB_Sheet1.Cells(rowGB, 5).Text = IIf(IsDBNull(dataset.Rows(Sno)("PAN")), "", dataset.Rows(Sno)("PAN"))
                        spr80GB_Sheet1.Cells(rowGB, 6).Value = Val(IIf(IsDBNull(dataset.Rows(Sno)("DonationAmt")), 0, dataset.Rows(Sno)("DonationAmt")))
                        spr80GB_Sheet1.Cells(rowGB, 7).Value = Val(IIf(IsDBNull(dataset.Rows(Sno)("DonationDeductibleAmt")), 0, dataset.Rows(Sno)("DonationDeductibleAmt")))
                        rowGB = rowGB + 1
                    ' Only this exact name goes to the 80GC grid.
                    Case "Donations deductible 100% of Qualifying amount"
                        If rowGC >= spr80GC_Sheet1.RowCount Then
                            spr80GC_Sheet1.RowCount += 1
                        End If
                        spr80GC_Sheet1.Cells(rowGC, 0).Text = IIf(IsDBNull(dataset.Rows(Sno)("DonationFor")), "", dataset.Rows(Sno)("DonationFor"))
                        spr80GC_Sheet1.Cells(rowGC, 1).Text = IIf(IsDBNull(dataset.Rows(Sno)("Address1")), "", dataset.Rows(Sno)("Address1"))
                        spr80GC_Sheet1.Cells(rowGC, 2).Text = IIf(IsDBNull(dataset.Rows(Sno)("City")), "", dataset.Rows(Sno)("City"))
                        spr80GC_Sheet1.Cells(rowGC, 3).Text = IIf(IsDBNull(dataset.Rows(Sno)("State")), "", dataset.Rows(Sno)("State"))
                        spr80GC_Sheet1.Cells(rowGC, 4).Text = IIf(IsDBNull(dataset.Rows(Sno)("PinCode")), "", dataset.Rows(Sno)("PinCode"))
                        spr80GC_Sheet1.Cells(rowGC, 5).Text = IIf(IsDBNull(dataset.Rows(Sno)("PAN")), "", dataset.Rows(Sno)("PAN"))
                        spr80GC_Sheet1.Cells(rowGC, 6).Value = Val(IIf(IsDBNull(dataset.Rows(Sno)("DonationAmt")), 0, dataset.Rows(Sno)("DonationAmt")))
                        spr80GC_Sheet1.Cells(rowGC, 7).Value = Val(IIf(IsDBNull(dataset.Rows(Sno)("DonationDeductibleAmt")), 0, dataset.Rows(Sno)("DonationDeductibleAmt")))
                        rowGC = rowGC + 1
                    ' Only this exact name goes to the 80GD grid.
                    Case "Donations deductible 50% of Qualifying amount"
                        If rowGD >= spr80GD_Sheet1.RowCount Then
                            spr80GD_Sheet1.RowCount += 1
                        End If
                        spr80GD_Sheet1.Cells(rowGD, 0).Text = IIf(IsDBNull(dataset.Rows(Sno)("DonationFor")), "", dataset.Rows(Sno)("DonationFor"))
                        spr80GD_Sheet1.Cells(rowGD, 1).Text = IIf(IsDBNull(dataset.Rows(Sno)("Address1")), "", dataset.Rows(Sno)("Address1"))
                        spr80GD_Sheet1.Cells(rowGD, 2).Text = IIf(IsDBNull(dataset.Rows(Sno)("City")), "", dataset.Rows(Sno)("City"))
                        spr80GD_Sheet1.Cells(rowGD, 3).Text = IIf(IsDBNull(dataset.Rows(Sno)("State")), "", dataset.Rows(Sno)("State"))
                        spr80GD_Sheet1.Cells(rowGD, 4).Text = IIf(IsDBNull(dataset.Rows(Sno)("PinCode")), "", dataset.Rows(Sno)("PinCode"))
                        spr80GD_Sheet1.Cells(rowGD, 5).Text = IIf(IsDBNull(dataset.Rows(Sno)("PAN")), "", dataset.Rows(Sno)("PAN"))
                        spr80GD_Sheet1.Cells(rowGD, 6).Value = Val(IIf(IsDBNull(dataset.Rows(Sno)("DonationAmt")), 0, dataset.Rows(Sno)("DonationAmt")))
                        spr80GD_Sheet1.Cells(rowGD, 7).Value = Val(IIf(IsDBNull(dataset.Rows(Sno)("DonationDeductibleAmt")), 0, dataset.Rows(Sno)("DonationDeductibleAmt")))
                        rowGD = rowGD + 1
                End Select
            Next
        End If
        ' Each grid's change handler is called directly with Nothing for sender and arguments,
        ' after all rows are placed. So it runs once even when no donation rows were found, and it
        ' must not depend on its parameters.
        Call spr80GB_Change(Nothing, Nothing)
        Call spr80GA_Change(Nothing, Nothing)
        Call spr80GC_Change(Nothing, Nothing)
        Call spr80GD_Change(Nothing, Nothing)
    End Sub
    Private Sub PicSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicSave.Click
        blnSaveReturn = True
        ' This is a string comparison, so it relies on the fixed "YYYY-YY" format. For example,
        ' "2019-20" >= "2018-19" is true and blocks the save, while "2017-18" is false and lets it
        ' continue.
        If txtAY.Text >= "2018-19" Then
            MsgBox("Return form For A.Y. 2018-19 is not notified." & vbCrLf & "We are providing the ITR Return Form temporarily for A.Y. 2017-18 in OLD Format. Hence this form will Not be Saved. New Form will be updated ASAP.", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' An empty shared folder path stops the save with a message, and no file is written.
        If DBPath = "" Then
            MsgBox("Please give shared folder path in Application Settings.After that Click here to Save Data.")
        Else
            Dim strfilename As String
            ' The form type adds a suffix to the year: R, I, D or none. For example, assessee 12,
            ' year "2017-18" and "Revised" give DBPath\ITR\ITR-3 12 2017-18R, with no file
            ' extension.
            If cboFormType.Text = "Revised" Then
                strfilename = DBPath & "\ITR\ITR-3 " & intAssesseeNo & " " & strAY & "R"
            ElseIf cboFormType.Text = "Intimation u/s143(1)" Then
                strfilename = DBPath & "\ITR\ITR-3 " & intAssesseeNo & " " & strAY & "I"
            ElseIf cboFormType.Text = "Defective Return u/s139(9)" Then
                strfilename = DBPath & "\ITR\ITR-3 " & intAssesseeNo & " " & strAY & "D"
            Else
                strfilename = DBPath & "\ITR\ITR-3 " & intAssesseeNo & " " & strAY
            End If
            ' The ITR subfolder is created on first use so that GenerateXML has a folder to write
            ' into.
            Dim strITRFolder As String = DBPath & "\ITR"
            If FileIO.FileSystem.DirectoryExists(strITRFolder) = False Then
                FileIO.FileSystem.CreateDirectory(strITRFolder)
            End If
            ' Any earlier file with the same name is deleted first, so the new output replaces it.
            If FileIO.FileSystem.FileExists(strfilename) Then
                FileIO.FileSystem.DeleteFile(strfilename)
            End If
            ' GenerateXML writes the return to strfilename, and the database copy below reads from
            ' that same path.
            GenerateXML(strfilename)
            ' When blnSaveinDB is set, the written file is also stored under the key "ITR317".
            If blnSaveinDB Then
                Dim clsSave As New clsSaveXMLtoDB
                clsSave.savefilestoDB("ITR317", strfilename)
            End If
            ' The red "Data Saved" label is set only on this path, after the file has been
            ' written.
            lblFillFrom.Text = "Data Saved"
            lblFillFrom.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Validation is handed off in full to CheckXMLFileForValidation with argument 0. It does not
    ''' save first, so it works on whatever was last written.
    ''' </summary>
    Private Sub PicValidateData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicValidateData.Click
        CheckXMLFileForValidation(0)
    End Sub
End Class
