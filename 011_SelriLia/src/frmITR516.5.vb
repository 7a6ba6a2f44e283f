' Writes the rows of the deduction grid sprDeduction_Sheet1 as XML elements, and saves the form as
' an XML file in an ITR subfolder of DBPath. WriteVIADeduction scans the grid once for each
' section code. It writes one element per matching row, taking the amount from column 1 or column
' 2 depending on the requested type, and writes a running total after each of its two groups.
' PicSave_Click first checks the assessment year and DBPath, then builds a file name from the
' assessee number, year and form type. It removes any older file of that name, passes the path to
' GenerateXML and can also store the file in the database.
Imports System.Xml

Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Class-level writer; WriteVIADeduction takes its own textWriter parameter, which hides this
    ''' field inside that method.
    ''' </summary>
    Dim textWriter As XmlTextWriter
    ''' <summary>
    ''' Set to True at the start of every save attempt, including attempts that stop early at the
    ''' year or path checks.
    ''' </summary>
    Dim blnSaveReturn As Boolean
    ''' <summary>
    ''' STRVAR is put in front of every element name, e.g. STRVAR "x" and code 80G give element
    ''' "xSection80G". strType picks the value column: "UsrDeductUndChapVIA" reads column 1 and
    ''' "DeductUndChapVIA" reads column 2. With any other value no section element is written, but
    ''' both totals are still written as "0".
    ''' </summary>
    Private Sub WriteVIADeduction(ByRef textWriter As XmlTextWriter, ByVal STRVAR As String, ByVal strType As String)
        ' Any runtime error, such as CInt overflowing on a huge total, jumps to L1; elements
        ' written before the failure stay in the writer.
        On Error GoTo L1

        Dim i As Integer
        ' Only sum80G and sum80sec10A10AA are written out; sum80G collects 80G and 80GGC, and
        ' sum80sec10A10AA collects every code from 80IA through 80P.
        Dim sum80c As Integer = 0, sum80sec10A10AA As Integer = 0, sum80G As Integer = 0, sum80GGC As Integer = 0
        Dim sumofedBlock As Integer = 0


        ' Each section code gets its own pass over the rows, so the output elements follow this
        ' fixed code order whatever order the rows have in the grid. Several rows with the same
        ' code each produce an element, and each adds to the total.
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            ' A blank code cell is skipped, as is any code that does not equal this pass's
            ' literal.
            If sprDeduction_Sheet1.Cells(i, 0).Text = "" Then
            ElseIf sprDeduction_Sheet1.Cells(i, 0).Text = "80G" Then

                If strType = "UsrDeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(i, 0).Text), Val(sprDeduction_Sheet1.Cells(i, 1).Value))
                    ' Val reads the leading number and gives 0 for text it cannot parse, e.g.
                    ' "1500.60" gives 1500.6 and "abc" gives 0. CInt then rounds the running sum
                    ' to a whole number, so 1500.6 becomes 1501, while the element itself carries
                    ' the unrounded Val value.
                    sum80G = CInt(Val(sum80G) + Val(sprDeduction_Sheet1.Cells(i, 1).Value))


                ElseIf strType = "DeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(i, 0).Text), Val(sprDeduction_Sheet1.Cells(i, 2).Value))
                    sum80G = CInt(Val(sum80G) + Val(sprDeduction_Sheet1.Cells(i, 2).Value))

                End If
            End If
        Next

        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text = "" Then
            ElseIf sprDeduction_Sheet1.Cells(i, 0).Text = "80GGC" Then

                If strType = "UsrDeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(i, 0).Text), Val(sprDeduction_Sheet1.Cells(i, 1).Value))
                    ' 80GGC amounts go into the same sum80G total as 80G.
                    sum80G = CInt(Val(sum80G) + Val(sprDeduction_Sheet1.Cells(i, 1).Value))


                ElseIf strType = "DeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(i, 0).Text), Val(sprDeduction_Sheet1.Cells(i, 2).Value))
                    sum80G = CInt(Val(sum80G) + Val(sprDeduction_Sheet1.Cells(i, 2).Value))

                End If
            End If
        Next

        ' Example: an 80G row of 1000 and an 80GGC row of 500 give TotPartBchapterVIA "1500". It
        ' is written after both groups and before any element from 80IA onward.
        textWriter.WriteElementString(STRVAR & "TotPartBchapterVIA", CStr(sum80G))

        ' From here on every matched amount adds to sum80sec10A10AA.
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text = "" Then
            ElseIf sprDeduction_Sheet1.Cells(i, 0).Text = "80IA" Then

                If strType = "UsrDeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(i, 0).Text), Val(sprDeduction_Sheet1.Cells(i, 1).Value))
                    sum80sec10A10AA = CInt(Val(sum80sec10A10AA) + Val(sprDeduction_Sheet1.Cells(i, 1).Value))

                ElseIf strType = "DeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(i, 0).Text), Val(sprDeduction_Sheet1.Cells(i, 2).Value))
                    sum80sec10A10AA = CInt(Val(sum80sec10A10AA) + Val(sprDeduction_Sheet1.Cells(i, 2).Value))

                End If
            End If
        Next

        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text = "" Then
            ElseIf sprDeduction_Sheet1.Cells(i, 0).Text = "80IAB" Then

                If strType = "UsrDeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(i, 0).Text), Val(sprDeduction_Sheet1.Cells(i, 1).Value))
                    sum80sec10A10AA = CInt(Val(sum80sec10A10AA) + Val(sprDeduction_Sheet1.Cells(i, 1).Value))


                ElseIf strType = "DeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(i, 0).Text), Val(sprDeduction_Sheet1.Cells(i, 2).Value))
                    sum80sec10A10AA = CInt(Val(sum80sec10A10AA) + Val(sprDeduction_Sheet1.Cells(i, 2).Value))

                End If
            End If
        Next

        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text = "" Then
            ElseIf sprDeduction_Sheet1.Cells(i, 0).Text = "80IB" Then
                If strType = "UsrDeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(i, 0).Text, Val(sprDeduction_Sheet1.Cells(i, 1).Value))
                    sum80sec10A10AA = CInt(Val(sum80sec10A10AA) + Val(sprDeduction_Sheet1.Cells(i, 1).Value))

                ElseIf strType = "DeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(i, 0).Text, Val(sprDeduction_Sheet1.Cells(i, 2).Value))
                    sum80sec10A10AA = CInt(Val(sum80sec10A10AA) + Val(sprDeduction_Sheet1.Cells(i, 2).Value))
                End If

            End If

        Next


        ' Rows coded "80IC/80IE" and rows coded "80IC" are both written under the one element name
        ' Section80IC, so a grid holding both yields two elements with that name.
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text = "" Then
            ElseIf sprDeduction_Sheet1.Cells(i, 0).Text = "80IC/80IE" Or sprDeduction_Sheet1.Cells(i, 0).Text = "80IC" Then

                If strType = "UsrDeductUndChapVIA" Then

                    textWriter.WriteElementString(STRVAR & "Section80IC", Val(sprDeduction_Sheet1.Cells(i, 1).Value))
                    sum80sec10A10AA = CInt(Val(sum80sec10A10AA) + Val(sprDeduction_Sheet1.Cells(i, 1).Value))

                ElseIf strType = "DeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section80IC", Val(sprDeduction_Sheet1.Cells(i, 2).Value))
                    sum80sec10A10AA = CInt(Val(sum80sec10A10AA) + Val(sprDeduction_Sheet1.Cells(i, 2).Value))

                End If
            End If
        Next

        ' The order of the 80ID and 80JJA groups depends on strType: "DeductUndChapVIA" writes
        ' 80ID first, and any other type writes 80JJA first. The total is the same either way.
        If strType = "DeductUndChapVIA" Then
            For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                If sprDeduction_Sheet1.Cells(i, 0).Text = "" Then
                ElseIf sprDeduction_Sheet1.Cells(i, 0).Text = "80ID" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(i, 0).Text), Val(sprDeduction_Sheet1.Cells(i, 1).Value))
                        sum80sec10A10AA = CInt(Val(sum80sec10A10AA) + Val(sprDeduction_Sheet1.Cells(i, 1).Value))

                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(i, 0).Text), Val(sprDeduction_Sheet1.Cells(i, 2).Value))
                        sum80sec10A10AA = CInt(Val(sum80sec10A10AA) + Val(sprDeduction_Sheet1.Cells(i, 2).Value))
                    End If
                End If
            Next

            For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                If sprDeduction_Sheet1.Cells(i, 0).Text = "" Then
                ElseIf sprDeduction_Sheet1.Cells(i, 0).Text = "80JJA" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(i, 0).Text, Val(sprDeduction_Sheet1.Cells(i, 1).Value))
                        sum80sec10A10AA = CInt(Val(sum80sec10A10AA) + Val(sprDeduction_Sheet1.Cells(i, 1).Value))

                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(i, 0).Text, Val(sprDeduction_Sheet1.Cells(i, 2).Value))
                        sum80sec10A10AA = CInt(Val(sum80sec10A10AA) + Val(sprDeduction_Sheet1.Cells(i, 2).Value))
                    End If
                End If
            Next
        Else
            For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                If sprDeduction_Sheet1.Cells(i, 0).Text = "" Then
                ElseIf sprDeduction_Sheet1.Cells(i, 0).Text = "80JJA" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(i, 0).Text, Val(sprDeduction_Sheet1.Cells(i, 1).Value))
                        sum80sec10A10AA = CInt(Val(sum80sec10A10AA) + Val(sprDeduction_Sheet1.Cells(i, 1).Value))

                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & sprDeduction_Sheet1.Cells(i, 0).Text, Val(sprDeduction_Sheet1.Cells(i, 2).Value))
                        sum80sec10A10AA = CInt(Val(sum80sec10A10AA) + Val(sprDeduction_Sheet1.Cells(i, 2).Value))
                    End If
                End If
            Next

            For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                If sprDeduction_Sheet1.Cells(i, 0).Text = "" Then
                ElseIf sprDeduction_Sheet1.Cells(i, 0).Text = "80ID" Then
                    If strType = "UsrDeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(i, 0).Text), Val(sprDeduction_Sheet1.Cells(i, 1).Value))
                        sum80sec10A10AA = CInt(Val(sum80sec10A10AA) + Val(sprDeduction_Sheet1.Cells(i, 1).Value))

                    ElseIf strType = "DeductUndChapVIA" Then
                        textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(i, 0).Text), Val(sprDeduction_Sheet1.Cells(i, 2).Value))
                        sum80sec10A10AA = CInt(Val(sum80sec10A10AA) + Val(sprDeduction_Sheet1.Cells(i, 2).Value))
                    End If
                End If
            Next
        End If

        ' 80LA and then 80P close the group, in that order, for both types.
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text = "" Then
            ElseIf sprDeduction_Sheet1.Cells(i, 0).Text = "80LA" Then
                If strType = "UsrDeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(i, 0).Text), Val(sprDeduction_Sheet1.Cells(i, 1).Value))
                    sum80sec10A10AA = CInt(Val(sum80sec10A10AA) + Val(sprDeduction_Sheet1.Cells(i, 1).Value))

                ElseIf strType = "DeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(i, 0).Text), Val(sprDeduction_Sheet1.Cells(i, 2).Value))
                    sum80sec10A10AA = CInt(Val(sum80sec10A10AA) + Val(sprDeduction_Sheet1.Cells(i, 2).Value))
                End If
            End If
        Next
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text = "" Then
            ElseIf sprDeduction_Sheet1.Cells(i, 0).Text = "80P" Then
                If strType = "UsrDeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(i, 0).Text), Val(sprDeduction_Sheet1.Cells(i, 1).Value))
                    sum80sec10A10AA = CInt(Val(sum80sec10A10AA) + Val(sprDeduction_Sheet1.Cells(i, 1).Value))

                ElseIf strType = "DeductUndChapVIA" Then
                    textWriter.WriteElementString(STRVAR & "Section" & Trim(sprDeduction_Sheet1.Cells(i, 0).Text), Val(sprDeduction_Sheet1.Cells(i, 2).Value))
                    sum80sec10A10AA = CInt(Val(sum80sec10A10AA) + Val(sprDeduction_Sheet1.Cells(i, 2).Value))
                End If
            End If
        Next

        ' Example: an 80IA row of 2000 and an 80P row of 300 give TotPartCchapterVIA "2300".
        textWriter.WriteElementString(STRVAR & "TotPartCchapterVIA", CStr(sum80sec10A10AA))
L0:
        Exit Sub
' Error handler: logs under the form and method name and calls ReportErrors. It then resumes at
' L0, so the method returns normally and its caller gets no sign of the failure.
L1:
        ClsError.LogError("frmITR516 - WriteVIADeduction")
        ClsError.ReportErrors()
        Resume L0
    End Sub
    'Save XML
    Private Sub PicSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicSave.Click
        ' Set before any check, so it stays True even when the method exits early below.
        blnSaveReturn = True

        ' Plain string comparison on the year text: "2016-17" passes, while "2017-18" or "2018-19"
        ' stop the save with a message. This check reads the text box, while the file name below
        ' uses strAY.
        If txtAY.Text >= "2017-18" Then
            MsgBox("Return form For A.Y. 2017-18 is not notified." & vbCrLf & "We are providing the ITR Return Form temporarily for A.Y. 2016-17 in OLD Format. Hence this form will Not be Saved. New Form will be updated ASAP.", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' Without a shared folder there is nowhere to write, so the save stops before any file
        ' work.
        If DBPath = "" Then
            MsgBox("Please give shared folder path in Application Settings.After that Click here to Save Data.")
            Exit Sub
        End If
        Dim fileName As String
        ' The form type adds a one-letter suffix. For example, assessee 12 and strAY "2016-17"
        ' give "ITR-5 12 2016-17R" for Revised, an "I" ending for the 143(1) intimation and a "D"
        ' ending for a defective return. Any other type gets no suffix, and the name has no
        ' extension.
        If cboFormType.Text = "Revised" Then
            fileName = DBPath & "\ITR\ITR-5 " & intAssesseeNo & " " & strAY & "R"

        ElseIf cboFormType.Text = "Intimation u/s143(1)" Then
            fileName = DBPath & "\ITR\ITR-5 " & intAssesseeNo & " " & strAY & "I"
        ElseIf cboFormType.Text = "Defective Return u/s139(9)" Then
            fileName = DBPath & "\ITR\ITR-5 " & intAssesseeNo & " " & strAY & "D"
        Else
            fileName = DBPath & "\ITR\ITR-5 " & intAssesseeNo & " " & strAY
        End If

        Dim DirLocation As String = DBPath & "\ITR"

        ' Creates the ITR folder on the first save so the file can be written into it.
        If Not FileIO.FileSystem.DirectoryExists(DirLocation) Then
            FileIO.FileSystem.CreateDirectory(DirLocation)
        End If


        ' An earlier save with the same name is removed before the new one is generated.
        If FileIO.FileSystem.FileExists(fileName) = True Then
            FileIO.FileSystem.DeleteFile(fileName)
        End If

        ' The path is passed without an extension, and this same name is what the database step
        ' receives.
        GenerateXML(fileName)

        'Save in Database
        If blnSaveinDB = True Then
            ' Stores the written file under the key "ITR516", but only when blnSaveinDB is set.
            Dim objITR As New clsSaveXMLtoDB
            objITR.savefilestoDB("ITR516", fileName)
        End If

        ' Runs whenever the earlier checks passed; nothing here checks whether GenerateXML or the
        ' database step succeeded.
        lblFillFrom.Text = "Form Saved"
        lblFillFrom.ForeColor = Color.Red

    End Sub

End Class
