' Part of the frmITR416 form: it loads the assessee's donation records for the current assessment
' year into four grids, saves the return as XML in a shared folder, and starts validation.
' FillDonations picks each donation's grid from its category text, fills one row per record, and
' then runs every grid's change handler. PicSave_Click builds a file name from DBPath,
' intAssesseeNo, strAY and the chosen form type, then has GenerateXML write that file. It may also
' copy the file into the database. Both paths rely on state kept elsewhere in the class, such as
' strsql, strAY, intAssesseeNo, DBPath and blnSaveinDB.
Option Explicit On

Imports System.IO
Imports System.Data
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO
Imports System.Xml.XPath

Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True at the start of every save click, even when the save is then refused; nothing in
    ''' this file sets it back to False.
    ''' </summary>
    Private blnSaveReturn As Boolean

    ''' <summary>
    ''' Each of the four sheets has its own row counter that starts at 0, so rows already in a sheet
    ''' are overwritten from the top. A sheet gains a row only when its counter reaches the current
    ''' row count. Rows past the last one written here are not cleared. A record whose category
    ''' matches none of the four Case lists is skipped.
    ''' </summary>
    Private Sub FillDonations()
        Dim i, intGA, intGB, intGC, intGD As Integer
        intGA = 0
        intGB = 0
        intGC = 0
        intGD = 0

        Dim tblDonation As New DataTable
        ' Single quotes in strAY are doubled so the year can sit inside a quoted SQL literal.
        ' AssesseeNo is numeric and is added without quotes.
        strsql = "select * from Donation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "'"
        tblDonation = GetTable(strsql)

        ' With no matching rows the loop is skipped, but the change handlers below still run.
        If tblDonation.Rows.Count > 0 Then
            For i = 0 To tblDonation.Rows.Count - 1

                ' A null category becomes "". The empty string is listed in the first Case, so
                ' such records land in the 80GA grid.
                Select Case CStr(IIf(IsDBNull(tblDonation.Rows(i)("strDonation")), "", tblDonation.Rows(i)("strDonation")))
                    Case "National Defence Fund",
                    "Maharashtra Chief Minister's Relief Fund",
                    "Prime Minister's National Relief Fund",
                    "Prime Minister's Armenia Earthquake Relief Fund",
                    "National Foundation for Communal Harmony",
                    "Approved University or Educational Institution of National Eminence",
                    "Africa (Public Contribution-India) Fund",
                    "Donations having no monitory ceiling",
                    "Chief Minister Relief Fund",
                    "Clean Ganga Fund",
                    "",
                    "National Children's Fund",
                    "Zila Saksharta Samiti",
                    "National Blood Transfusion Council and State Council for Blood Transfusion",
                    "State Govt for the Medical Relief to the poor",
                    "Central Welfare Fund of the Air Force",
                    "Central Welfare Fund of the Indian Naval Benevolent",
                    "Central Welfare Fund of the Army",
                    "Andhra Pradesh Chief Minister Cyclone Relief Fund",
                    "National Illness Assistance Fund",
                    "Lieutenant Govt Relief Fund",
                    "National Sport Fund",
                    "National Cultural Fund",
                    "Technology Development and Application Fund",
                    "Swachh Bharat Kosh",
                    "National fund for control of Drug Abuse"

                        ' Adds one row on demand. For example, if the sheet has 3 rows and this is
                        ' the fourth record for it (intGA = 3), RowCount becomes 4 before cell (3,
                        ' 0) is written.
                        If intGA >= spr80GA_Sheet1.RowCount Then spr80GA_Sheet1.RowCount += 1

                        ' Columns 0 to 5 take text (null becomes ""). Columns 6 and 7 take numbers
                        ' through Val, with null treated as 0.
                        spr80GA_Sheet1.Cells(intGA, 0).Text = CStr(IIf(IsDBNull(tblDonation.Rows(i)("DonationFor")), "", tblDonation.Rows(i)("DonationFor")))
                        spr80GA_Sheet1.Cells(intGA, 1).Text = CStr(IIf(IsDBNull(tblDonation.Rows(i)("Address1")), "", tblDonation.Rows(i)("Address1")))
                        spr80GA_Sheet1.Cells(intGA, 2).Text = CStr(IIf(IsDBNull(tblDonation.Rows(i)("City")), "", tblDonation.Rows(i)("City")))
                        spr80GA_Sheet1.Cells(intGA, 3).Text = CStr(IIf(IsDBNull(tblDonation.Rows(i)("State")), "", tblDonation.Rows(i)("State")))
                        spr80GA_Sheet1.Cells(intGA, 4).Text = CStr(IIf(IsDBNull(tblDonation.Rows(i)("PinCode")), "", tblDonation.Rows(i)("PinCode")))
                        spr80GA_Sheet1.Cells(intGA, 5).Text = CStr(IIf(IsDBNull(tblDonation.Rows(i)("PAN")), "", tblDonation.Rows(i)("PAN")))
                        spr80GA_Sheet1.Cells(intGA, 6).Value = Val(IIf(IsDBNull(tblDonation.Rows(i)("DonationAmt")), 0, tblDonation.Rows(i)("DonationAmt")))
                        spr80GA_Sheet1.Cells(intGA, 7).Value = Val(IIf(IsDBNull(tblDonation.Rows(i)("DonationDeductibleAmt")), 0, tblDonation.Rows(i)("DonationDeductibleAmt")))
                        intGA = intGA + 1

                    ' Records in these four named funds go to the 80GB grid, with the same column
                    ' layout and row growth as above.
                    Case "Prime Minister's Drought Relief Fund",
                        "Jawaharlal Nehru Memorial Fund",
                        "Indira Gandhi Memorial Trust",
                        "Rajiv Gandhi Foundation"

                        If intGB >= spr80GB_Sheet1.RowCount Then spr80GB_Sheet1.RowCount += 1

                        spr80GB_Sheet1.Cells(intGB, 0).Text = CStr(IIf(IsDBNull(tblDonation.Rows(i)("DonationFor")), "", tblDonation.Rows(i)("DonationFor")))
                        spr80GB_Sheet1.Cells(intGB, 1).Text = CStr(IIf(IsDBNull(tblDonation.Rows(i)("Address1")), "", tblDonation.Rows(i)("Address1")))
                        spr80GB_Sheet1.Cells(intGB, 2).Text = CStr(IIf(IsDBNull(tblDonation.Rows(i)("City")), "", tblDonation.Rows(i)("City")))
                        spr80GB_Sheet1.Cells(intGB, 3).Text = CStr(IIf(IsDBNull(tblDonation.Rows(i)("State")), "", tblDonation.Rows(i)("State")))
                        spr80GB_Sheet1.Cells(intGB, 4).Text = CStr(IIf(IsDBNull(tblDonation.Rows(i)("PinCode")), "", tblDonation.Rows(i)("PinCode")))
                        spr80GB_Sheet1.Cells(intGB, 5).Text = CStr(IIf(IsDBNull(tblDonation.Rows(i)("PAN")), "", tblDonation.Rows(i)("PAN")))
                        spr80GB_Sheet1.Cells(intGB, 6).Value = Val(IIf(IsDBNull(tblDonation.Rows(i)("DonationAmt")), 0, tblDonation.Rows(i)("DonationAmt")))
                        spr80GB_Sheet1.Cells(intGB, 7).Value = Val(IIf(IsDBNull(tblDonation.Rows(i)("DonationDeductibleAmt")), 0, tblDonation.Rows(i)("DonationDeductibleAmt")))
                        intGB = intGB + 1

                    ' Only this exact category text goes to the 80GC grid.
                    Case "Donations deductible 100% of Qualifying amount"

                        If intGC >= spr80GC_Sheet1.RowCount Then spr80GC_Sheet1.RowCount += 1

                        spr80GC_Sheet1.Cells(intGC, 0).Text = CStr(IIf(IsDBNull(tblDonation.Rows(i)("DonationFor")), "", tblDonation.Rows(i)("DonationFor")))
                        spr80GC_Sheet1.Cells(intGC, 1).Text = CStr(IIf(IsDBNull(tblDonation.Rows(i)("Address1")), "", tblDonation.Rows(i)("Address1")))
                        spr80GC_Sheet1.Cells(intGC, 2).Text = CStr(IIf(IsDBNull(tblDonation.Rows(i)("City")), "", tblDonation.Rows(i)("City")))
                        spr80GC_Sheet1.Cells(intGC, 3).Text = CStr(IIf(IsDBNull(tblDonation.Rows(i)("State")), "", tblDonation.Rows(i)("State")))
                        spr80GC_Sheet1.Cells(intGC, 4).Text = CStr(IIf(IsDBNull(tblDonation.Rows(i)("PinCode")), "", tblDonation.Rows(i)("PinCode")))
                        spr80GC_Sheet1.Cells(intGC, 5).Text = CStr(IIf(IsDBNull(tblDonation.Rows(i)("PAN")), "", tblDonation.Rows(i)("PAN")))
                        spr80GC_Sheet1.Cells(intGC, 6).Value = Val(IIf(IsDBNull(tblDonation.Rows(i)("DonationAmt")), 0, tblDonation.Rows(i)("DonationAmt")))
                        spr80GC_Sheet1.Cells(intGC, 7).Value = Val(IIf(IsDBNull(tblDonation.Rows(i)("DonationDeductibleAmt")), 0, tblDonation.Rows(i)("DonationDeductibleAmt")))
                        intGC = intGC + 1

                    ' Only this exact category text goes to the 80GD grid.
                    Case "Donations deductible 50% of Qualifying amount"

                        If intGD >= spr80GD_Sheet1.RowCount Then spr80GD_Sheet1.RowCount += 1

                        spr80GD_Sheet1.Cells(intGD, 0).Text = CStr(IIf(IsDBNull(tblDonation.Rows(i)("DonationFor")), "", tblDonation.Rows(i)("DonationFor")))
                        spr80GD_Sheet1.Cells(intGD, 1).Text = CStr(IIf(IsDBNull(tblDonation.Rows(i)("Address1")), "", tblDonation.Rows(i)("Address1")))
                        spr80GD_Sheet1.Cells(intGD, 2).Text = CStr(IIf(IsDBNull(tblDonation.Rows(i)("City")), "", tblDonation.Rows(i)("City")))
                        spr80GD_Sheet1.Cells(intGD, 3).Text = CStr(IIf(IsDBNull(tblDonation.Rows(i)("State")), "", tblDonation.Rows(i)("State")))
                        spr80GD_Sheet1.Cells(intGD, 4).Text = CStr(IIf(IsDBNull(tblDonation.Rows(i)("PinCode")), "", tblDonation.Rows(i)("PinCode")))
                        spr80GD_Sheet1.Cells(intGD, 5).Text = CStr(IIf(IsDBNull(tblDonation.Rows(i)("PAN")), "", tblDonation.Rows(i)("PAN")))
                        spr80GD_Sheet1.Cells(intGD, 6).Value = Val(IIf(IsDBNull(tblDonation.Rows(i)("DonationAmt")), 0, tblDonation.Rows(i)("DonationAmt")))
                        spr80GD_Sheet1.Cells(intGD, 7).Value = Val(IIf(IsDBNull(tblDonation.Rows(i)("DonationDeductibleAmt")), 0, tblDonation.Rows(i)("DonationDeductibleAmt")))
                        intGD = intGD + 1

                End Select
            Next
        End If

        ' Each grid's change handler runs once after loading. Sender and event args are Nothing,
        ' so these handlers must not depend on their arguments.
        spr80GB_Change(Nothing, Nothing)
        spr80GA_Change(Nothing, Nothing)
        spr80GC_Change(Nothing, Nothing)
        spr80GD_Change(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Save flow: refuse later years and an unset DBPath, build the file name, make sure the ITR
    ''' folder exists, delete any old file, write the XML, then optionally store the file in the
    ''' database.
    ''' </summary>
    Private Sub PicSave_Click(sender As System.Object, e As System.EventArgs) Handles PicSave.Click
        blnSaveReturn = True

        ' Plain string comparison. It orders years correctly only while txtAY keeps the "YYYY-YY"
        ' form. For example, "2016-17" is less than "2017-18" and goes on, while "2018-19" is
        ' refused.
        If txtAY.Text >= "2017-18" Then
            MsgBox("Return form For A.Y. 2017-18 is not notified." & vbCrLf & "We are providing the ITR Return Form temporarily for A.Y. 2016-17 in OLD Format. Hence this form will Not be Saved. New Form will be updated ASAP.", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Without a shared folder path nothing is written, and the status label is left as it was.
        If DBPath = "" Then
            MsgBox("Please give shared folder path in Application Settings.After that Click here to Save Data.", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim strFilenm As String
        ' The form type adds a one-letter suffix to the name. For example, assessee 12, year
        ' "2016-17" and "Revised" give DBPath\ITR\ITR-4 12 2016-17R, with no extension. Any type
        ' not listed gets no suffix.
        If cboFormType.Text = "Revised" Then
            strFilenm = DBPath & "\ITR\ITR-4 " & intAssesseeNo & " " & strAY & "R"
        ElseIf cboFormType.Text = "Intimation u/s143(1)" Then
            strFilenm = DBPath & "\ITR\ITR-4 " & intAssesseeNo & " " & strAY & "I"
        ElseIf cboFormType.Text = "Defective Return u/s139(9)" Then
            strFilenm = DBPath & "\ITR\ITR-4 " & intAssesseeNo & " " & strAY & "D"
        Else
            strFilenm = DBPath & "\ITR\ITR-4 " & intAssesseeNo & " " & strAY
        End If

        Dim strITRFolder As String
        strITRFolder = DBPath & "\ITR"
        ' GenerateXML writes into this folder, so it is created on first use.
        If Not FileIO.FileSystem.DirectoryExists(strITRFolder) Then
            FileIO.FileSystem.CreateDirectory(strITRFolder)
        End If

        ' Any file already at this path is deleted first, so GenerateXML writes a new file rather
        ' than adding to old content.
        If FileIO.FileSystem.FileExists(strFilenm) Then FileIO.FileSystem.DeleteFile(strFilenm)

        GenerateXML(strFilenm)

        If blnSaveinDB = True Then
            Dim OBJDb As New clsSaveXMLtoDB
            ' The file is stored under the key "ITR416" from the path just written, so this must
            ' run after GenerateXML.
            OBJDb.savefilestoDB("ITR416", strFilenm)
        End If

        ' Reached only after a save that was not refused above; the red label shows the user the
        ' data was written.
        lblFillFrom.Text = "Data Saved"
        lblFillFrom.ForeColor = Color.Red

    End Sub

    ''' <summary>
    ''' Validation is started with argument 0, separate from saving; it does not write the file
    ''' first.
    ''' </summary>
    Private Sub PicValidateData_Click(sender As System.Object, e As System.EventArgs) Handles PicValidateData.Click
        CheckXMLFileForValidation(0)

    End Sub

End Class
