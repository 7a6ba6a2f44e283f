' Fills the sprIncomeDetails_Sheet1 grid with one row per JSON file found in the folder typed into
' txtFilePath, for forms ITR-1 to ITR-7. For each file, the form name and assessment year are cut
' out of the raw text by character position. The year picks a family of BriteRex.API21 classes,
' the form name picks the class inside that family, and Newtonsoft.Json deserializes the whole
' file into that class. Name, PAN, a second identity field, a date, the form name, the file path
' and AssessmentYear then go into columns 0 to 6 of row i. The row counter is local, so each call
' writes again from row 0, and a message box follows once the loop completes.
Partial Public Class frmImportAssessee
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments. Its input is the folder in txtFilePath.Text and its output is text
    ''' written into sprIncomeDetails_Sheet1 cells. A file adds a row only when its scanned form
    ''' name is one of ITR-1 to ITR-7 and its deserialized object has a non-Nothing ITR member; any
    ''' other file is passed over with no message. Nothing is caught here, so a read, parse or
    ''' date-conversion failure in one file ends the whole loop at that file. Rows written before it
    ''' stay in the grid, and the closing message box is not shown.
    ''' </summary>
    Private Sub LoadMultipleFileJson()
        ' The folder comes straight from the text box as typed. A path that does not exist makes
        ' GetFiles throw DirectoryNotFoundException before any row is touched.
        Dim dirGST As New System.IO.DirectoryInfo(txtFilePath.Text)
        ' Only the top level of the folder is searched, because GetFiles with just a pattern does
        ' not recurse into subfolders. The order of the returned files is not guaranteed, so the
        ' grid row a given file lands in can differ between runs or machines.
        Dim files = dirGST.GetFiles("*.json")
        Dim file As System.IO.FileInfo
        ' Index of the next grid row to write, starting at 0 on every call. It moves forward only
        ' after a row has been filled, so skipped files leave no blank rows between imported ones.
        ' As an Int16 it can reach 32767, and one more increment would raise an overflow.
        Dim i As Int16 = 0

        ' Each file is read, scanned, deserialized and written before the next one is opened. Only
        ' i and the grid itself carry over from one iteration to the next.
        For Each file In files
            ' The whole file is held as one string, which is used twice: first for the text scans
            ' that choose a class, then as the input to DeserializeObject.
            Dim jsonimport As String = System.IO.File.ReadAllText(file.FullName)


            ' Finds the first FormName occurrence anywhere in the text and reads the form name by
            ' position instead of parsing the JSON. The key must be present. When it is not,
            ' IndexOf gives -1 and the substring below starts at character 10 of the file, which
            ' yields unrelated text that normally matches no Case, or throws if the file is
            ' shorter than 16 characters.
            Dim r As Integer = jsonimport.ToString.IndexOf("FormName")
            ' The offset of 11 skips the eight letters of FormName plus a closing quote, a colon
            ' and an opening quote. Worked example for "FormName":"ITR-1": r points at F, r + 11
            ' points at I, and the six characters taken are ITR-1 followed by a quote. With one
            ' space after the colon, the slice is a quote followed by ITR-1. The next line reduces
            ' both slices to ITR-1.
            Dim autoformname As String = Trim(jsonimport.ToString.Substring(r + 11, 6))
            ' Strips every double quote so that both layouts end as the bare form name the Case
            ' keys expect. Trim on the line above has already removed leading and trailing spaces.
            autoformname = autoformname.Replace("""", "")


            ' Reuses r, since the form-name position is no longer needed, and locates the first
            ' AssessmentYear key in the same positional way.
            r = jsonimport.ToString.IndexOf("AssessmentYear")
            ' The offset of 16 is the 14 letters of the key plus a closing quote and a colon, so
            ' the five-character slice starts on the value's opening quote. Worked example: for
            ' "AssessmentYear":"2021" the slice is a quote followed by 2021, which becomes 2021
            ' once quotes are removed. This offset expects the quoted value to follow the colon
            ' with no space between them.
            Dim Ay As String = Trim(jsonimport.ToString.Substring(r + 16, 5))
            ' Ay stays a String here; it becomes a number only inside the comparisons that choose
            ' the class family.
            Ay = Ay.Replace("""", "")

            ' Comparing the String Ay with an integer makes Visual Basic convert Ay to a number,
            ' so "2021" compares as 2021, and text that is not numeric raises
            ' InvalidCastException. Every year up to and including 2021 uses the unsuffixed API21
            ' classes. 2022 and 2023 each have their own suffixed classes. Any other value, such
            ' as 2024 or later, falls to the Else branch and its _24 classes.
            If Ay <= 2021 Then
                ' The scanned form name chooses both the class to deserialize into and which set
                ' of property paths to read. A form name outside ITR-1 to ITR-7 matches no Case,
                ' so the file adds no row and i stays where it was.
                Select Case autoformname
                    Case "ITR-1"
                        ' Each Case block has its own scope, so the same local names can be
                        ' declared again in every Case and every year branch without clashing.
                        Dim ITR1Json As New BriteRex.API21.ITR1MainJson

                        ' Deserializes the whole file into the ITR-1 class used for years up to
                        ' 2021. Malformed JSON throws from Newtonsoft.Json and stops the loop. By
                        ' default, JSON members the class does not define are ignored, and class
                        ' members absent from the JSON stay Nothing.
                        ITR1Json = Newtonsoft.Json.JsonConvert.DeserializeObject(Of BriteRex.API21.ITR1MainJson)(jsonimport)
                        ' A missing or null top-level ITR member means the file does not have the
                        ' shape this class expects. In that case nothing is written and i does not
                        ' advance.
                        If Not IsNothing(ITR1Json.ITR) Then
                            ' Dim a, b, c As String makes all three locals Strings. They hold the
                            ' name parts from PersonalInfo, which for ITR-1 sits directly under
                            ' the form object rather than inside a PartA_GEN1 section.
                            Dim ITR1_Assessee_FirstName, ITR1_Assessee_MiddleName, ITR1_Assessee_LastName As String
                            ITR1_Assessee_FirstName = ITR1Json.ITR.ITR1.PersonalInfo.AssesseeName.FirstName
                            ITR1_Assessee_MiddleName = ITR1Json.ITR.ITR1.PersonalInfo.AssesseeName.MiddleName
                            ITR1_Assessee_LastName = ITR1Json.ITR.ITR1.PersonalInfo.AssesseeName.SurNameOrOrgName

                            ' Grows the sheet by one row whenever the row about to be written is
                            ' the last existing row or lies beyond it. Worked example: with
                            ' RowCount 5 and i = 4, 4 >= 4, so RowCount becomes 6 and row 4 is
                            ' written with one more row below it. With RowCount 6 and i = 2
                            ' nothing changes, and row 2 is overwritten in place.
                            If i >= sprIncomeDetails_Sheet1.RowCount - 1 Then
                                sprIncomeDetails_Sheet1.RowCount += 1
                            End If

                            If Not IsNothing(ITR1Json.ITR.ITR1.PersonalInfo.AssesseeName) Then
                                ' Column 0 joins first, middle and last names with single spaces.
                                ' String + treats Nothing as an empty string, so a missing middle
                                ' name gives a double space: parts X, Nothing and Y produce X, two
                                ' spaces, Y.
                                sprIncomeDetails_Sheet1.Cells(i, 0).Text = ITR1_Assessee_FirstName + " " + ITR1_Assessee_MiddleName + " " + ITR1_Assessee_LastName
                            End If
                            If Not IsNothing(ITR1Json.ITR.ITR1.PersonalInfo.PAN) Then
                                ' Column 1 receives the PAN text exactly as stored in the file,
                                ' with no reformatting or validation.
                                sprIncomeDetails_Sheet1.Cells(i, 1).Text = ITR1Json.ITR.ITR1.PersonalInfo.PAN
                            End If
                            If Not IsNothing(ITR1Json.ITR.ITR1.PersonalInfo.AssesseeName.MiddleName) Then
                                ' Column 2 repeats the middle name on its own for the individual
                                ' forms; in the organisation forms further down, the same column
                                ' holds a different field.
                                sprIncomeDetails_Sheet1.Cells(i, 2).Text = ITR1Json.ITR.ITR1.PersonalInfo.AssesseeName.MiddleName

                            End If

                            If Not IsNothing(ITR1Json.ITR.ITR1.PersonalInfo.DOB) Then
                                ' CDate parses the stored date using the current culture's rules,
                                ' and Format rewrites it day first. Worked example: a stored
                                ' 1985-04-07 becomes 07/04/1985. The slash in the pattern is
                                ' replaced by the culture's date separator. Text that CDate cannot
                                ' parse throws InvalidCastException and ends the import at this
                                ' file.
                                sprIncomeDetails_Sheet1.Cells(i, 3).Text = Format(CDate(ITR1Json.ITR.ITR1.PersonalInfo.DOB), "dd/MM/yyyy")
                            End If


                            If Not IsNothing(autoformname) Then
                                ' Column 4 shows the form name found by the text scan, the same
                                ' value that selected this Case, not a property of the
                                ' deserialized object.
                                sprIncomeDetails_Sheet1.Cells(i, 4).Text = autoformname
                            End If
                            ' Column 5 is written even when other fields were missing, so each
                            ' filled row can be traced back to the file it came from.
                            sprIncomeDetails_Sheet1.Cells(i, 5).Text = file.FullName

                            If Not IsNothing(ITR1Json.ITR.ITR1.Form_ITR1.AssessmentYear) Then
                                ' Column 6 takes AssessmentYear from the deserialized Form_ITR1
                                ' section. This is separate from the scanned Ay, and the two can
                                ' differ when the text's first AssessmentYear key is not the one
                                ' inside this section.
                                sprIncomeDetails_Sheet1.Cells(i, 6).Text = ITR1Json.ITR.ITR1.Form_ITR1.AssessmentYear
                            End If

                            ' Advanced only inside the ITR check, so the next accepted file takes
                            ' the following row. Cells skipped because a field was Nothing keep
                            ' whatever text that row already held, including text left from an
                            ' earlier call.
                            i = i + 1

                        End If

                    ' ITR-2 files keep identity data one level deeper, under PartA_GEN1, so every
                    ' personal path in this block passes through that section.
                    Case "ITR-2"
                        Dim ITR2Json As New BriteRex.API21.ITR2MainJson

                        ' Binds the file to the ITR-2 class of the family for years up to 2021.
                        ' Missing or extra JSON members are handled the same way as for ITR-1.
                        ITR2Json = Newtonsoft.Json.JsonConvert.DeserializeObject(Of BriteRex.API21.ITR2MainJson)(jsonimport)
                        If Not IsNothing(ITR2Json.ITR) Then
                            Dim ITR2_Assessee_FirstName, ITR2_Assessee_MiddleName, ITR2_Assessee_LastName As String
                            ' The same three name parts as ITR-1, reached through
                            ' PartA_GEN1.PersonalInfo instead of PersonalInfo directly under the
                            ' form.
                            ITR2_Assessee_FirstName = ITR2Json.ITR.ITR2.PartA_GEN1.PersonalInfo.AssesseeName.FirstName
                            ITR2_Assessee_MiddleName = ITR2Json.ITR.ITR2.PartA_GEN1.PersonalInfo.AssesseeName.MiddleName
                            ITR2_Assessee_LastName = ITR2Json.ITR.ITR2.PartA_GEN1.PersonalInfo.AssesseeName.SurNameOrOrgName

                            If i >= sprIncomeDetails_Sheet1.RowCount - 1 Then
                                sprIncomeDetails_Sheet1.RowCount += 1
                            End If

                            If Not IsNothing(ITR2Json.ITR.ITR2.PartA_GEN1.PersonalInfo.AssesseeName) Then
                                sprIncomeDetails_Sheet1.Cells(i, 0).Text = ITR2_Assessee_FirstName + " " + ITR2_Assessee_MiddleName + " " + ITR2_Assessee_LastName
                            End If
                            If Not IsNothing(ITR2Json.ITR.ITR2.PartA_GEN1.PersonalInfo.PAN) Then
                                sprIncomeDetails_Sheet1.Cells(i, 1).Text = ITR2Json.ITR.ITR2.PartA_GEN1.PersonalInfo.PAN
                            End If
                            If Not IsNothing(ITR2Json.ITR.ITR2.PartA_GEN1.PersonalInfo.AssesseeName.MiddleName) Then
                                sprIncomeDetails_Sheet1.Cells(i, 2).Text = ITR2Json.ITR.ITR2.PartA_GEN1.PersonalInfo.AssesseeName.MiddleName

                            End If

                            If Not IsNothing(ITR2Json.ITR.ITR2.PartA_GEN1.PersonalInfo.DOB) Then
                                ' Date of birth for ITR-2 also comes from PartA_GEN1.PersonalInfo
                                ' and is converted and formatted day first like the ITR-1 date.
                                sprIncomeDetails_Sheet1.Cells(i, 3).Text = Format(CDate(ITR2Json.ITR.ITR2.PartA_GEN1.PersonalInfo.DOB), "dd/MM/yyyy")
                            End If


                            If Not IsNothing(autoformname) Then
                                sprIncomeDetails_Sheet1.Cells(i, 4).Text = autoformname
                            End If
                            sprIncomeDetails_Sheet1.Cells(i, 5).Text = file.FullName

                            If Not IsNothing(ITR2Json.ITR.ITR2.Form_ITR2.AssessmentYear) Then
                                ' The assessment year for this form lives in the Form_ITR2
                                ' section, which sits beside PartA_GEN1 rather than inside it.
                                sprIncomeDetails_Sheet1.Cells(i, 6).Text = ITR2Json.ITR.ITR2.Form_ITR2.AssessmentYear
                            End If

                            i = i + 1

                        End If

                    ' ITR-3 follows the ITR-2 layout: personal data under PartA_GEN1.PersonalInfo
                    ' and the year in a Form_ITR3 section. Only the bound class differs.
                    Case "ITR-3"
                        Dim ITR3Json As New BriteRex.API21.ITR3MainJson

                        ' Deserializes into the ITR-3 class of the family for years up to 2021; a
                        ' null ITR member again means no row for this file.
                        ITR3Json = Newtonsoft.Json.JsonConvert.DeserializeObject(Of BriteRex.API21.ITR3MainJson)(jsonimport)
                        If Not IsNothing(ITR3Json.ITR) Then
                            Dim ITR3_Assessee_FirstName, ITR3_Assessee_MiddleName, ITR3_Assessee_LastName As String
                            ITR3_Assessee_FirstName = ITR3Json.ITR.ITR3.PartA_GEN1.PersonalInfo.AssesseeName.FirstName
                            ITR3_Assessee_MiddleName = ITR3Json.ITR.ITR3.PartA_GEN1.PersonalInfo.AssesseeName.MiddleName
                            ITR3_Assessee_LastName = ITR3Json.ITR.ITR3.PartA_GEN1.PersonalInfo.AssesseeName.SurNameOrOrgName

                            If i >= sprIncomeDetails_Sheet1.RowCount - 1 Then
                                sprIncomeDetails_Sheet1.RowCount += 1
                            End If

                            If Not IsNothing(ITR3Json.ITR.ITR3.PartA_GEN1.PersonalInfo.AssesseeName) Then
                                sprIncomeDetails_Sheet1.Cells(i, 0).Text = ITR3_Assessee_FirstName + " " + ITR3_Assessee_MiddleName + " " + ITR3_Assessee_LastName
                            End If
                            If Not IsNothing(ITR3Json.ITR.ITR3.PartA_GEN1.PersonalInfo.PAN) Then
                                sprIncomeDetails_Sheet1.Cells(i, 1).Text = ITR3Json.ITR.ITR3.PartA_GEN1.PersonalInfo.PAN
                            End If
                            If Not IsNothing(ITR3Json.ITR.ITR3.PartA_GEN1.PersonalInfo.AssesseeName.MiddleName) Then
                                sprIncomeDetails_Sheet1.Cells(i, 2).Text = ITR3Json.ITR.ITR3.PartA_GEN1.PersonalInfo.AssesseeName.MiddleName

                            End If

                            If Not IsNothing(ITR3Json.ITR.ITR3.PartA_GEN1.PersonalInfo.DOB) Then
                                ' Same culture-dependent CDate conversion as the other individual
                                ' forms; an unparseable DOB ends the whole import here.
                                sprIncomeDetails_Sheet1.Cells(i, 3).Text = Format(CDate(ITR3Json.ITR.ITR3.PartA_GEN1.PersonalInfo.DOB), "dd/MM/yyyy")
                            End If


                            If Not IsNothing(autoformname) Then
                                sprIncomeDetails_Sheet1.Cells(i, 4).Text = autoformname
                            End If
                            sprIncomeDetails_Sheet1.Cells(i, 5).Text = file.FullName

                            If Not IsNothing(ITR3Json.ITR.ITR3.Form_ITR3.AssessmentYear) Then
                                ' Form_ITR3.AssessmentYear fills column 6 when present; otherwise
                                ' that cell keeps its earlier content.
                                sprIncomeDetails_Sheet1.Cells(i, 6).Text = ITR3Json.ITR.ITR3.Form_ITR3.AssessmentYear
                            End If

                            i = i + 1

                        End If

                    ' ITR-4 has PersonalInfo directly under the form object, like ITR-1, so its
                    ' paths skip PartA_GEN1.
                    Case "ITR-4"
                        Dim ITR4Json As New BriteRex.API21.ITR4MainJson

                        ' Deserializes into the ITR-4 class of the family for years up to 2021.
                        ITR4Json = Newtonsoft.Json.JsonConvert.DeserializeObject(Of BriteRex.API21.ITR4MainJson)(jsonimport)
                        If Not IsNothing(ITR4Json.ITR) Then
                            Dim ITR4_Assessee_FirstName, ITR4_Assessee_MiddleName, ITR4_Assessee_LastName As String
                            ' Name parts read from ITR4.PersonalInfo.AssesseeName; they feed only
                            ' the joined name in column 0.
                            ITR4_Assessee_FirstName = ITR4Json.ITR.ITR4.PersonalInfo.AssesseeName.FirstName
                            ITR4_Assessee_MiddleName = ITR4Json.ITR.ITR4.PersonalInfo.AssesseeName.MiddleName
                            ITR4_Assessee_LastName = ITR4Json.ITR.ITR4.PersonalInfo.AssesseeName.SurNameOrOrgName

                            If i >= sprIncomeDetails_Sheet1.RowCount - 1 Then
                                sprIncomeDetails_Sheet1.RowCount += 1
                            End If

                            If Not IsNothing(ITR4Json.ITR.ITR4.PersonalInfo.AssesseeName) Then
                                sprIncomeDetails_Sheet1.Cells(i, 0).Text = ITR4_Assessee_FirstName + " " + ITR4_Assessee_MiddleName + " " + ITR4_Assessee_LastName
                            End If
                            If Not IsNothing(ITR4Json.ITR.ITR4.PersonalInfo.PAN) Then
                                sprIncomeDetails_Sheet1.Cells(i, 1).Text = ITR4Json.ITR.ITR4.PersonalInfo.PAN
                            End If
                            If Not IsNothing(ITR4Json.ITR.ITR4.PersonalInfo.AssesseeName.MiddleName) Then
                                sprIncomeDetails_Sheet1.Cells(i, 2).Text = ITR4Json.ITR.ITR4.PersonalInfo.AssesseeName.MiddleName

                            End If

                            If Not IsNothing(ITR4Json.ITR.ITR4.PersonalInfo.DOB) Then
                                sprIncomeDetails_Sheet1.Cells(i, 3).Text = Format(CDate(ITR4Json.ITR.ITR4.PersonalInfo.DOB), "dd/MM/yyyy")
                            End If


                            If Not IsNothing(autoformname) Then
                                sprIncomeDetails_Sheet1.Cells(i, 4).Text = autoformname
                            End If
                            sprIncomeDetails_Sheet1.Cells(i, 5).Text = file.FullName

                            If Not IsNothing(ITR4Json.ITR.ITR4.Form_ITR4.AssessmentYear) Then
                                ' The year comes from the Form_ITR4 section of the deserialized
                                ' object.
                                sprIncomeDetails_Sheet1.Cells(i, 6).Text = ITR4Json.ITR.ITR4.Form_ITR4.AssessmentYear
                            End If

                            i = i + 1
                        End If

                    ' ITR-5 is the first organisation form. Its identity data is under
                    ' PartA_GEN1.OrgFirmInfo, and it has a single SurNameOrOrgName instead of
                    ' three name parts.
                    Case "ITR-5"
                        Dim ITR5Json As New BriteRex.API21.ITR5MainJson

                        ' Deserializes into the ITR-5 class of the family for years up to 2021.
                        ITR5Json = Newtonsoft.Json.JsonConvert.DeserializeObject(Of BriteRex.API21.ITR5MainJson)(jsonimport)
                        If Not IsNothing(ITR5Json.ITR) Then
                            ' A single String holds the organisation name, since there are no
                            ' first or middle names to join.
                            Dim ITR5_OrgFirmInfo As String
                            ' The name is taken whole, so column 0 for ITR-5 has no added spaces,
                            ' unlike the joined personal names.
                            ITR5_OrgFirmInfo = ITR5Json.ITR.ITR5.PartA_GEN1.OrgFirmInfo.AssesseeName.SurNameOrOrgName

                            If i >= sprIncomeDetails_Sheet1.RowCount - 1 Then
                                sprIncomeDetails_Sheet1.RowCount += 1
                            End If

                            If Not IsNothing(ITR5Json.ITR.ITR5.PartA_GEN1.OrgFirmInfo.AssesseeName) Then
                                ' Column 0 gets the organisation name when AssesseeName exists;
                                ' the same column holds the person's full name for the individual
                                ' forms.
                                sprIncomeDetails_Sheet1.Cells(i, 0).Text = ITR5_OrgFirmInfo
                            End If
                            If Not IsNothing(ITR5Json.ITR.ITR5.PartA_GEN1.OrgFirmInfo.PAN) Then
                                sprIncomeDetails_Sheet1.Cells(i, 1).Text = ITR5Json.ITR.ITR5.PartA_GEN1.OrgFirmInfo.PAN
                            End If
                            If Not IsNothing(ITR5Json.ITR.ITR5.PartA_GEN1.OrgFirmInfo.AssesseeName.OrgOldName) Then
                                ' For ITR-5, column 2 holds OrgOldName instead of a middle name,
                                ' so the column's meaning depends on the form shown in column 4.
                                sprIncomeDetails_Sheet1.Cells(i, 2).Text = ITR5Json.ITR.ITR5.PartA_GEN1.OrgFirmInfo.AssesseeName.OrgOldName

                            End If

                            If Not IsNothing(ITR5Json.ITR.ITR5.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp) Then
                                ' Column 3 carries DateOFFormOrIncorp for organisations instead of
                                ' a date of birth, using the same CDate conversion and dd/MM/yyyy
                                ' pattern.
                                sprIncomeDetails_Sheet1.Cells(i, 3).Text = Format(CDate(ITR5Json.ITR.ITR5.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp), "dd/MM/yyyy")
                            End If


                            If Not IsNothing(autoformname) Then
                                sprIncomeDetails_Sheet1.Cells(i, 4).Text = autoformname
                            End If
                            sprIncomeDetails_Sheet1.Cells(i, 5).Text = file.FullName

                            If Not IsNothing(ITR5Json.ITR.ITR5.Form_ITR5.AssessmentYear) Then
                                ' The year comes from the Form_ITR5 section, beside PartA_GEN1.
                                sprIncomeDetails_Sheet1.Cells(i, 6).Text = ITR5Json.ITR.ITR5.Form_ITR5.AssessmentYear
                            End If

                            i = i + 1
                        End If

                    ' ITR-6 uses the ITR-5 shape: PartA_GEN1.OrgFirmInfo for identity data and a
                    ' Form_ITR6 section for the year.
                    Case "ITR-6"
                        Dim ITR6Json As New BriteRex.API21.ITR6MainJson

                        ' Deserializes into the ITR-6 class of the family for years up to 2021.
                        ITR6Json = Newtonsoft.Json.JsonConvert.DeserializeObject(Of BriteRex.API21.ITR6MainJson)(jsonimport)
                        If Not IsNothing(ITR6Json.ITR) Then
                            Dim ITR6_OrgFirmInfo As String
                            ITR6_OrgFirmInfo = ITR6Json.ITR.ITR6.PartA_GEN1.OrgFirmInfo.AssesseeName.SurNameOrOrgName

                            If i >= sprIncomeDetails_Sheet1.RowCount - 1 Then
                                sprIncomeDetails_Sheet1.RowCount += 1
                            End If

                            If Not IsNothing(ITR6Json.ITR.ITR6.PartA_GEN1.OrgFirmInfo.AssesseeName) Then
                                ' Organisation name only; there are no name parts to join for this
                                ' form.
                                sprIncomeDetails_Sheet1.Cells(i, 0).Text = ITR6_OrgFirmInfo
                            End If

                            If Not IsNothing(ITR6Json.ITR.ITR6.PartA_GEN1.OrgFirmInfo.PAN) Then
                                sprIncomeDetails_Sheet1.Cells(i, 1).Text = ITR6Json.ITR.ITR6.PartA_GEN1.OrgFirmInfo.PAN
                            End If

                            If Not IsNothing(ITR6Json.ITR.ITR6.PartA_GEN1.OrgFirmInfo.AssesseeName.OrgOldName) Then
                                ' Column 2 again takes OrgOldName, matching ITR-5.
                                sprIncomeDetails_Sheet1.Cells(i, 2).Text = ITR6Json.ITR.ITR6.PartA_GEN1.OrgFirmInfo.AssesseeName.OrgOldName
                            End If

                            If Not IsNothing(ITR6Json.ITR.ITR6.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp) Then
                                ' Date of formation or incorporation, converted with CDate and
                                ' shown day first.
                                sprIncomeDetails_Sheet1.Cells(i, 3).Text = Format(CDate(ITR6Json.ITR.ITR6.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp), "dd/MM/yyyy")
                            End If


                            If Not IsNothing(autoformname) Then
                                sprIncomeDetails_Sheet1.Cells(i, 4).Text = autoformname
                            End If
                            sprIncomeDetails_Sheet1.Cells(i, 5).Text = file.FullName

                            If Not IsNothing(ITR6Json.ITR.ITR6.Form_ITR6.AssessmentYear) Then
                                sprIncomeDetails_Sheet1.Cells(i, 6).Text = ITR6Json.ITR.ITR6.Form_ITR6.AssessmentYear
                            End If

                            i = i + 1
                        End If

                    ' ITR-7 reads the same OrgFirmInfo paths as ITR-5 and ITR-6, but fills column
                    ' 2 differently.
                    Case "ITR-7"
                        Dim ITR7Json As New BriteRex.API21.ITR7MainJson

                        ' Deserializes into the ITR-7 class of the family for years up to 2021.
                        ITR7Json = Newtonsoft.Json.JsonConvert.DeserializeObject(Of BriteRex.API21.ITR7MainJson)(jsonimport)
                        If Not IsNothing(ITR7Json.ITR) Then
                            Dim ITR7_OrgFirmInfo As String
                            ITR7_OrgFirmInfo = ITR7Json.ITR.ITR7.PartA_GEN1.OrgFirmInfo.AssesseeName.SurNameOrOrgName

                            If i >= sprIncomeDetails_Sheet1.RowCount - 1 Then
                                sprIncomeDetails_Sheet1.RowCount += 1
                            End If

                            If Not IsNothing(ITR7Json.ITR.ITR7.PartA_GEN1.OrgFirmInfo.AssesseeName) Then
                                ' Column 0 shows SurNameOrOrgName, as in the other organisation
                                ' forms.
                                sprIncomeDetails_Sheet1.Cells(i, 0).Text = ITR7_OrgFirmInfo
                            End If

                            If Not IsNothing(ITR7Json.ITR.ITR7.PartA_GEN1.OrgFirmInfo.PAN) Then
                                sprIncomeDetails_Sheet1.Cells(i, 1).Text = ITR7Json.ITR.ITR7.PartA_GEN1.OrgFirmInfo.PAN
                            End If

                            If Not IsNothing(ITR7Json.ITR.ITR7.PartA_GEN1.OrgFirmInfo.AssesseeName.SurNameOrOrgName) Then
                                ' For ITR-7, column 2 repeats SurNameOrOrgName, so for this form
                                ' columns 0 and 2 show the same text whenever both are written.
                                sprIncomeDetails_Sheet1.Cells(i, 2).Text = ITR7Json.ITR.ITR7.PartA_GEN1.OrgFirmInfo.AssesseeName.SurNameOrOrgName
                            End If

                            If Not IsNothing(ITR7Json.ITR.ITR7.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp) Then
                                ' DateOFFormOrIncorp from OrgFirmInfo, formatted like every other
                                ' column 3 value.
                                sprIncomeDetails_Sheet1.Cells(i, 3).Text = Format(CDate(ITR7Json.ITR.ITR7.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp), "dd/MM/yyyy")
                            End If


                            If Not IsNothing(autoformname) Then
                                sprIncomeDetails_Sheet1.Cells(i, 4).Text = autoformname
                            End If
                            sprIncomeDetails_Sheet1.Cells(i, 5).Text = file.FullName

                            If Not IsNothing(ITR7Json.ITR.ITR7.Form_ITR7.AssessmentYear) Then
                                ' Form_ITR7.AssessmentYear, read from the deserialized object.
                                sprIncomeDetails_Sheet1.Cells(i, 6).Text = ITR7Json.ITR.ITR7.Form_ITR7.AssessmentYear
                            End If

                            i = i + 1
                        End If
                End Select
            ElseIf Ay = 2022 Then
                ' For a scanned year of exactly 2022, the same seven forms are matched, each bound
                ' to its _22 class. The property paths and the column each field goes to follow
                ' the earlier branch form by form.
                Select Case autoformname


                    Case "ITR-1"
                        Dim ITR1Json As New BriteRex.API21.ITR1_22MainJson

                        ' ITR1_22MainJson is chosen only because the scanned year is 2022. If a
                        ' file's content follows another year's layout, members this class does
                        ' not define are ignored, and its own unmatched members stay Nothing.
                        ITR1Json = Newtonsoft.Json.JsonConvert.DeserializeObject(Of BriteRex.API21.ITR1_22MainJson)(jsonimport)
                        If Not IsNothing(ITR1Json.ITR) Then
                            Dim ITR1_Assessee_FirstName, ITR1_Assessee_MiddleName, ITR1_Assessee_LastName As String
                            ITR1_Assessee_FirstName = ITR1Json.ITR.ITR1.PersonalInfo.AssesseeName.FirstName
                            ' Middle name comes from PersonalInfo.AssesseeName in the 2022 class
                            ' too, so the joined name and column 2 behave as for earlier years.
                            ITR1_Assessee_MiddleName = ITR1Json.ITR.ITR1.PersonalInfo.AssesseeName.MiddleName
                            ITR1_Assessee_LastName = ITR1Json.ITR.ITR1.PersonalInfo.AssesseeName.SurNameOrOrgName

                            If i >= sprIncomeDetails_Sheet1.RowCount - 1 Then
                                sprIncomeDetails_Sheet1.RowCount += 1
                            End If

                            If Not IsNothing(ITR1Json.ITR.ITR1.PersonalInfo.AssesseeName) Then
                                sprIncomeDetails_Sheet1.Cells(i, 0).Text = ITR1_Assessee_FirstName + " " + ITR1_Assessee_MiddleName + " " + ITR1_Assessee_LastName
                            End If
                            If Not IsNothing(ITR1Json.ITR.ITR1.PersonalInfo.PAN) Then
                                sprIncomeDetails_Sheet1.Cells(i, 1).Text = ITR1Json.ITR.ITR1.PersonalInfo.PAN
                            End If
                            If Not IsNothing(ITR1Json.ITR.ITR1.PersonalInfo.AssesseeName.MiddleName) Then
                                sprIncomeDetails_Sheet1.Cells(i, 2).Text = ITR1Json.ITR.ITR1.PersonalInfo.AssesseeName.MiddleName

                            End If

                            If Not IsNothing(ITR1Json.ITR.ITR1.PersonalInfo.DOB) Then
                                sprIncomeDetails_Sheet1.Cells(i, 3).Text = Format(CDate(ITR1Json.ITR.ITR1.PersonalInfo.DOB), "dd/MM/yyyy")
                            End If


                            If Not IsNothing(autoformname) Then
                                sprIncomeDetails_Sheet1.Cells(i, 4).Text = autoformname
                            End If
                            sprIncomeDetails_Sheet1.Cells(i, 5).Text = file.FullName

                            If Not IsNothing(ITR1Json.ITR.ITR1.Form_ITR1.AssessmentYear) Then
                                sprIncomeDetails_Sheet1.Cells(i, 6).Text = ITR1Json.ITR.ITR1.Form_ITR1.AssessmentYear
                            End If

                            i = i + 1

                        End If

                    Case "ITR-2"
                        Dim ITR2Json As New BriteRex.API21.ITR2_22MainJson

                        ' The 2022 ITR-2 class keeps PersonalInfo under PartA_GEN1, like its
                        ' counterpart for earlier years.
                        ITR2Json = Newtonsoft.Json.JsonConvert.DeserializeObject(Of BriteRex.API21.ITR2_22MainJson)(jsonimport)
                        If Not IsNothing(ITR2Json.ITR) Then
                            Dim ITR2_Assessee_FirstName, ITR2_Assessee_MiddleName, ITR2_Assessee_LastName As String
                            ITR2_Assessee_FirstName = ITR2Json.ITR.ITR2.PartA_GEN1.PersonalInfo.AssesseeName.FirstName
                            ITR2_Assessee_MiddleName = ITR2Json.ITR.ITR2.PartA_GEN1.PersonalInfo.AssesseeName.MiddleName
                            ITR2_Assessee_LastName = ITR2Json.ITR.ITR2.PartA_GEN1.PersonalInfo.AssesseeName.SurNameOrOrgName

                            If i >= sprIncomeDetails_Sheet1.RowCount - 1 Then
                                sprIncomeDetails_Sheet1.RowCount += 1
                            End If

                            If Not IsNothing(ITR2Json.ITR.ITR2.PartA_GEN1.PersonalInfo.AssesseeName) Then
                                sprIncomeDetails_Sheet1.Cells(i, 0).Text = ITR2_Assessee_FirstName + " " + ITR2_Assessee_MiddleName + " " + ITR2_Assessee_LastName
                            End If
                            If Not IsNothing(ITR2Json.ITR.ITR2.PartA_GEN1.PersonalInfo.PAN) Then
                                sprIncomeDetails_Sheet1.Cells(i, 1).Text = ITR2Json.ITR.ITR2.PartA_GEN1.PersonalInfo.PAN
                            End If
                            If Not IsNothing(ITR2Json.ITR.ITR2.PartA_GEN1.PersonalInfo.AssesseeName.MiddleName) Then
                                sprIncomeDetails_Sheet1.Cells(i, 2).Text = ITR2Json.ITR.ITR2.PartA_GEN1.PersonalInfo.AssesseeName.MiddleName

                            End If

                            If Not IsNothing(ITR2Json.ITR.ITR2.PartA_GEN1.PersonalInfo.DOB) Then
                                sprIncomeDetails_Sheet1.Cells(i, 3).Text = Format(CDate(ITR2Json.ITR.ITR2.PartA_GEN1.PersonalInfo.DOB), "dd/MM/yyyy")
                            End If


                            If Not IsNothing(autoformname) Then
                                sprIncomeDetails_Sheet1.Cells(i, 4).Text = autoformname
                            End If
                            sprIncomeDetails_Sheet1.Cells(i, 5).Text = file.FullName

                            If Not IsNothing(ITR2Json.ITR.ITR2.Form_ITR2.AssessmentYear) Then
                                sprIncomeDetails_Sheet1.Cells(i, 6).Text = ITR2Json.ITR.ITR2.Form_ITR2.AssessmentYear
                            End If

                            i = i + 1

                        End If

                    Case "ITR-3"
                        Dim ITR3Json As New BriteRex.API21.ITR3_22MainJson

                        ' The 2022 ITR-3 class, read through PartA_GEN1.PersonalInfo with the year
                        ' taken from Form_ITR3.
                        ITR3Json = Newtonsoft.Json.JsonConvert.DeserializeObject(Of BriteRex.API21.ITR3_22MainJson)(jsonimport)
                        If Not IsNothing(ITR3Json.ITR) Then
                            Dim ITR3_Assessee_FirstName, ITR3_Assessee_MiddleName, ITR3_Assessee_LastName As String
                            ITR3_Assessee_FirstName = ITR3Json.ITR.ITR3.PartA_GEN1.PersonalInfo.AssesseeName.FirstName
                            ITR3_Assessee_MiddleName = ITR3Json.ITR.ITR3.PartA_GEN1.PersonalInfo.AssesseeName.MiddleName
                            ITR3_Assessee_LastName = ITR3Json.ITR.ITR3.PartA_GEN1.PersonalInfo.AssesseeName.SurNameOrOrgName

                            If i >= sprIncomeDetails_Sheet1.RowCount - 1 Then
                                sprIncomeDetails_Sheet1.RowCount += 1
                            End If

                            If Not IsNothing(ITR3Json.ITR.ITR3.PartA_GEN1.PersonalInfo.AssesseeName) Then
                                sprIncomeDetails_Sheet1.Cells(i, 0).Text = ITR3_Assessee_FirstName + " " + ITR3_Assessee_MiddleName + " " + ITR3_Assessee_LastName
                            End If
                            If Not IsNothing(ITR3Json.ITR.ITR3.PartA_GEN1.PersonalInfo.PAN) Then
                                sprIncomeDetails_Sheet1.Cells(i, 1).Text = ITR3Json.ITR.ITR3.PartA_GEN1.PersonalInfo.PAN
                            End If
                            If Not IsNothing(ITR3Json.ITR.ITR3.PartA_GEN1.PersonalInfo.AssesseeName.MiddleName) Then
                                sprIncomeDetails_Sheet1.Cells(i, 2).Text = ITR3Json.ITR.ITR3.PartA_GEN1.PersonalInfo.AssesseeName.MiddleName

                            End If

                            If Not IsNothing(ITR3Json.ITR.ITR3.PartA_GEN1.PersonalInfo.DOB) Then
                                sprIncomeDetails_Sheet1.Cells(i, 3).Text = Format(CDate(ITR3Json.ITR.ITR3.PartA_GEN1.PersonalInfo.DOB), "dd/MM/yyyy")
                            End If


                            If Not IsNothing(autoformname) Then
                                sprIncomeDetails_Sheet1.Cells(i, 4).Text = autoformname
                            End If
                            sprIncomeDetails_Sheet1.Cells(i, 5).Text = file.FullName

                            If Not IsNothing(ITR3Json.ITR.ITR3.Form_ITR3.AssessmentYear) Then
                                sprIncomeDetails_Sheet1.Cells(i, 6).Text = ITR3Json.ITR.ITR3.Form_ITR3.AssessmentYear
                            End If

                            i = i + 1

                        End If

                    Case "ITR-4"
                        Dim ITR4Json As New BriteRex.API21.ITR4_22MainJson

                        ' The 2022 ITR-4 class, with PersonalInfo directly under the form as in
                        ' ITR-1.
                        ITR4Json = Newtonsoft.Json.JsonConvert.DeserializeObject(Of BriteRex.API21.ITR4_22MainJson)(jsonimport)
                        If Not IsNothing(ITR4Json.ITR) Then
                            Dim ITR4_Assessee_FirstName, ITR4_Assessee_MiddleName, ITR4_Assessee_LastName As String
                            ITR4_Assessee_FirstName = ITR4Json.ITR.ITR4.PersonalInfo.AssesseeName.FirstName
                            ITR4_Assessee_MiddleName = ITR4Json.ITR.ITR4.PersonalInfo.AssesseeName.MiddleName
                            ITR4_Assessee_LastName = ITR4Json.ITR.ITR4.PersonalInfo.AssesseeName.SurNameOrOrgName

                            If i >= sprIncomeDetails_Sheet1.RowCount - 1 Then
                                sprIncomeDetails_Sheet1.RowCount += 1
                            End If

                            If Not IsNothing(ITR4Json.ITR.ITR4.PersonalInfo.AssesseeName) Then
                                sprIncomeDetails_Sheet1.Cells(i, 0).Text = ITR4_Assessee_FirstName + " " + ITR4_Assessee_MiddleName + " " + ITR4_Assessee_LastName
                            End If
                            If Not IsNothing(ITR4Json.ITR.ITR4.PersonalInfo.PAN) Then
                                sprIncomeDetails_Sheet1.Cells(i, 1).Text = ITR4Json.ITR.ITR4.PersonalInfo.PAN
                            End If
                            If Not IsNothing(ITR4Json.ITR.ITR4.PersonalInfo.AssesseeName.MiddleName) Then
                                sprIncomeDetails_Sheet1.Cells(i, 2).Text = ITR4Json.ITR.ITR4.PersonalInfo.AssesseeName.MiddleName

                            End If

                            If Not IsNothing(ITR4Json.ITR.ITR4.PersonalInfo.DOB) Then
                                sprIncomeDetails_Sheet1.Cells(i, 3).Text = Format(CDate(ITR4Json.ITR.ITR4.PersonalInfo.DOB), "dd/MM/yyyy")
                            End If


                            If Not IsNothing(autoformname) Then
                                sprIncomeDetails_Sheet1.Cells(i, 4).Text = autoformname
                            End If
                            sprIncomeDetails_Sheet1.Cells(i, 5).Text = file.FullName

                            If Not IsNothing(ITR4Json.ITR.ITR4.Form_ITR4.AssessmentYear) Then
                                sprIncomeDetails_Sheet1.Cells(i, 6).Text = ITR4Json.ITR.ITR4.Form_ITR4.AssessmentYear
                            End If

                            i = i + 1
                        End If

                    Case "ITR-5"
                        Dim ITR5Json As New BriteRex.API21.ITR5_22MainJson

                        ' The 2022 ITR-5 class, read through PartA_GEN1.OrgFirmInfo; column 2
                        ' holds OrgOldName.
                        ITR5Json = Newtonsoft.Json.JsonConvert.DeserializeObject(Of BriteRex.API21.ITR5_22MainJson)(jsonimport)
                        If Not IsNothing(ITR5Json.ITR) Then
                            Dim ITR5_OrgFirmInfo As String
                            ITR5_OrgFirmInfo = ITR5Json.ITR.ITR5.PartA_GEN1.OrgFirmInfo.AssesseeName.SurNameOrOrgName

                            If i >= sprIncomeDetails_Sheet1.RowCount - 1 Then
                                sprIncomeDetails_Sheet1.RowCount += 1
                            End If

                            If Not IsNothing(ITR5Json.ITR.ITR5.PartA_GEN1.OrgFirmInfo.AssesseeName) Then
                                sprIncomeDetails_Sheet1.Cells(i, 0).Text = ITR5_OrgFirmInfo
                            End If
                            If Not IsNothing(ITR5Json.ITR.ITR5.PartA_GEN1.OrgFirmInfo.PAN) Then
                                sprIncomeDetails_Sheet1.Cells(i, 1).Text = ITR5Json.ITR.ITR5.PartA_GEN1.OrgFirmInfo.PAN
                            End If
                            If Not IsNothing(ITR5Json.ITR.ITR5.PartA_GEN1.OrgFirmInfo.AssesseeName.OrgOldName) Then
                                sprIncomeDetails_Sheet1.Cells(i, 2).Text = ITR5Json.ITR.ITR5.PartA_GEN1.OrgFirmInfo.AssesseeName.OrgOldName

                            End If

                            If Not IsNothing(ITR5Json.ITR.ITR5.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp) Then
                                sprIncomeDetails_Sheet1.Cells(i, 3).Text = Format(CDate(ITR5Json.ITR.ITR5.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp), "dd/MM/yyyy")
                            End If


                            If Not IsNothing(autoformname) Then
                                sprIncomeDetails_Sheet1.Cells(i, 4).Text = autoformname
                            End If
                            sprIncomeDetails_Sheet1.Cells(i, 5).Text = file.FullName

                            If Not IsNothing(ITR5Json.ITR.ITR5.Form_ITR5.AssessmentYear) Then
                                sprIncomeDetails_Sheet1.Cells(i, 6).Text = ITR5Json.ITR.ITR5.Form_ITR5.AssessmentYear
                            End If

                            i = i + 1
                        End If

                    Case "ITR-6"
                        Dim ITR6Json As New BriteRex.API21.ITR6_22MainJson

                        ' The 2022 ITR-6 class, with the same OrgFirmInfo paths and column use as
                        ' ITR-5.
                        ITR6Json = Newtonsoft.Json.JsonConvert.DeserializeObject(Of BriteRex.API21.ITR6_22MainJson)(jsonimport)
                        If Not IsNothing(ITR6Json.ITR) Then
                            Dim ITR6_OrgFirmInfo As String
                            ITR6_OrgFirmInfo = ITR6Json.ITR.ITR6.PartA_GEN1.OrgFirmInfo.AssesseeName.SurNameOrOrgName

                            If i >= sprIncomeDetails_Sheet1.RowCount - 1 Then
                                sprIncomeDetails_Sheet1.RowCount += 1
                            End If

                            If Not IsNothing(ITR6Json.ITR.ITR6.PartA_GEN1.OrgFirmInfo.AssesseeName) Then
                                sprIncomeDetails_Sheet1.Cells(i, 0).Text = ITR6_OrgFirmInfo
                            End If

                            If Not IsNothing(ITR6Json.ITR.ITR6.PartA_GEN1.OrgFirmInfo.PAN) Then
                                sprIncomeDetails_Sheet1.Cells(i, 1).Text = ITR6Json.ITR.ITR6.PartA_GEN1.OrgFirmInfo.PAN
                            End If

                            If Not IsNothing(ITR6Json.ITR.ITR6.PartA_GEN1.OrgFirmInfo.AssesseeName.OrgOldName) Then
                                sprIncomeDetails_Sheet1.Cells(i, 2).Text = ITR6Json.ITR.ITR6.PartA_GEN1.OrgFirmInfo.AssesseeName.OrgOldName
                            End If

                            If Not IsNothing(ITR6Json.ITR.ITR6.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp) Then
                                sprIncomeDetails_Sheet1.Cells(i, 3).Text = Format(CDate(ITR6Json.ITR.ITR6.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp), "dd/MM/yyyy")
                            End If


                            If Not IsNothing(autoformname) Then
                                sprIncomeDetails_Sheet1.Cells(i, 4).Text = autoformname
                            End If
                            sprIncomeDetails_Sheet1.Cells(i, 5).Text = file.FullName

                            If Not IsNothing(ITR6Json.ITR.ITR6.Form_ITR6.AssessmentYear) Then
                                sprIncomeDetails_Sheet1.Cells(i, 6).Text = ITR6Json.ITR.ITR6.Form_ITR6.AssessmentYear
                            End If

                            i = i + 1
                        End If

                    Case "ITR-7"
                        Dim ITR7Json As New BriteRex.API21.ITR7_22MainJson

                        ' The 2022 ITR-7 class. As in the earlier ITR-7 block, column 2 will
                        ' repeat the organisation name.
                        ITR7Json = Newtonsoft.Json.JsonConvert.DeserializeObject(Of BriteRex.API21.ITR7_22MainJson)(jsonimport)
                        If Not IsNothing(ITR7Json.ITR) Then
                            Dim ITR7_OrgFirmInfo As String
                            ITR7_OrgFirmInfo = ITR7Json.ITR.ITR7.PartA_GEN1.OrgFirmInfo.AssesseeName.SurNameOrOrgName

                            If i >= sprIncomeDetails_Sheet1.RowCount - 1 Then
                                sprIncomeDetails_Sheet1.RowCount += 1
                            End If

                            If Not IsNothing(ITR7Json.ITR.ITR7.PartA_GEN1.OrgFirmInfo.AssesseeName) Then
                                sprIncomeDetails_Sheet1.Cells(i, 0).Text = ITR7_OrgFirmInfo
                            End If

                            If Not IsNothing(ITR7Json.ITR.ITR7.PartA_GEN1.OrgFirmInfo.PAN) Then
                                sprIncomeDetails_Sheet1.Cells(i, 1).Text = ITR7Json.ITR.ITR7.PartA_GEN1.OrgFirmInfo.PAN
                            End If

                            If Not IsNothing(ITR7Json.ITR.ITR7.PartA_GEN1.OrgFirmInfo.AssesseeName.SurNameOrOrgName) Then
                                ' SurNameOrOrgName goes into column 2 here as well, keeping the
                                ' ITR-7 column layout the same for 2022.
                                sprIncomeDetails_Sheet1.Cells(i, 2).Text = ITR7Json.ITR.ITR7.PartA_GEN1.OrgFirmInfo.AssesseeName.SurNameOrOrgName
                            End If

                            If Not IsNothing(ITR7Json.ITR.ITR7.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp) Then
                                sprIncomeDetails_Sheet1.Cells(i, 3).Text = Format(CDate(ITR7Json.ITR.ITR7.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp), "dd/MM/yyyy")
                            End If


                            If Not IsNothing(autoformname) Then
                                sprIncomeDetails_Sheet1.Cells(i, 4).Text = autoformname
                            End If
                            sprIncomeDetails_Sheet1.Cells(i, 5).Text = file.FullName

                            If Not IsNothing(ITR7Json.ITR.ITR7.Form_ITR7.AssessmentYear) Then
                                sprIncomeDetails_Sheet1.Cells(i, 6).Text = ITR7Json.ITR.ITR7.Form_ITR7.AssessmentYear
                            End If

                            i = i + 1
                        End If
                End Select

            ElseIf Ay = 2023 Then
                ' For a scanned year of exactly 2023, the forms bind to their _23 classes. The
                ' paths and column layout follow the 2022 branch form by form.
                Select Case autoformname

                    Case "ITR-1"
                        Dim ITR1Json As New BriteRex.API21.ITR1_23MainJson

                        ' The ITR-1 class for 2023; as before, a non-Nothing ITR is the only
                        ' condition for writing a row.
                        ITR1Json = Newtonsoft.Json.JsonConvert.DeserializeObject(Of BriteRex.API21.ITR1_23MainJson)(jsonimport)
                        If Not IsNothing(ITR1Json.ITR) Then
                            Dim ITR1_Assessee_FirstName, ITR1_Assessee_MiddleName, ITR1_Assessee_LastName As String
                            ITR1_Assessee_FirstName = ITR1Json.ITR.ITR1.PersonalInfo.AssesseeName.FirstName
                            ITR1_Assessee_MiddleName = ITR1Json.ITR.ITR1.PersonalInfo.AssesseeName.MiddleName
                            ITR1_Assessee_LastName = ITR1Json.ITR.ITR1.PersonalInfo.AssesseeName.SurNameOrOrgName

                            If i >= sprIncomeDetails_Sheet1.RowCount - 1 Then
                                sprIncomeDetails_Sheet1.RowCount += 1
                            End If

                            If Not IsNothing(ITR1Json.ITR.ITR1.PersonalInfo.AssesseeName) Then
                                sprIncomeDetails_Sheet1.Cells(i, 0).Text = ITR1_Assessee_FirstName + " " + ITR1_Assessee_MiddleName + " " + ITR1_Assessee_LastName
                            End If
                            If Not IsNothing(ITR1Json.ITR.ITR1.PersonalInfo.PAN) Then
                                sprIncomeDetails_Sheet1.Cells(i, 1).Text = ITR1Json.ITR.ITR1.PersonalInfo.PAN
                            End If
                            If Not IsNothing(ITR1Json.ITR.ITR1.PersonalInfo.AssesseeName.MiddleName) Then
                                sprIncomeDetails_Sheet1.Cells(i, 2).Text = ITR1Json.ITR.ITR1.PersonalInfo.AssesseeName.MiddleName

                            End If

                            If Not IsNothing(ITR1Json.ITR.ITR1.PersonalInfo.DOB) Then
                                sprIncomeDetails_Sheet1.Cells(i, 3).Text = Format(CDate(ITR1Json.ITR.ITR1.PersonalInfo.DOB), "dd/MM/yyyy")
                            End If


                            If Not IsNothing(autoformname) Then
                                sprIncomeDetails_Sheet1.Cells(i, 4).Text = autoformname
                            End If
                            sprIncomeDetails_Sheet1.Cells(i, 5).Text = file.FullName

                            If Not IsNothing(ITR1Json.ITR.ITR1.Form_ITR1.AssessmentYear) Then
                                sprIncomeDetails_Sheet1.Cells(i, 6).Text = ITR1Json.ITR.ITR1.Form_ITR1.AssessmentYear
                            End If

                            i = i + 1

                        End If

                    Case "ITR-2"
                        Dim ITR2Json As New BriteRex.API21.ITR2_23MainJson

                        ' The ITR-2 class for 2023, read through PartA_GEN1.PersonalInfo.
                        ITR2Json = Newtonsoft.Json.JsonConvert.DeserializeObject(Of BriteRex.API21.ITR2_23MainJson)(jsonimport)
                        If Not IsNothing(ITR2Json.ITR) Then
                            Dim ITR2_Assessee_FirstName, ITR2_Assessee_MiddleName, ITR2_Assessee_LastName As String
                            ITR2_Assessee_FirstName = ITR2Json.ITR.ITR2.PartA_GEN1.PersonalInfo.AssesseeName.FirstName
                            ITR2_Assessee_MiddleName = ITR2Json.ITR.ITR2.PartA_GEN1.PersonalInfo.AssesseeName.MiddleName
                            ITR2_Assessee_LastName = ITR2Json.ITR.ITR2.PartA_GEN1.PersonalInfo.AssesseeName.SurNameOrOrgName

                            If i >= sprIncomeDetails_Sheet1.RowCount - 1 Then
                                sprIncomeDetails_Sheet1.RowCount += 1
                            End If

                            If Not IsNothing(ITR2Json.ITR.ITR2.PartA_GEN1.PersonalInfo.AssesseeName) Then
                                sprIncomeDetails_Sheet1.Cells(i, 0).Text = ITR2_Assessee_FirstName + " " + ITR2_Assessee_MiddleName + " " + ITR2_Assessee_LastName
                            End If
                            If Not IsNothing(ITR2Json.ITR.ITR2.PartA_GEN1.PersonalInfo.PAN) Then
                                sprIncomeDetails_Sheet1.Cells(i, 1).Text = ITR2Json.ITR.ITR2.PartA_GEN1.PersonalInfo.PAN
                            End If
                            If Not IsNothing(ITR2Json.ITR.ITR2.PartA_GEN1.PersonalInfo.AssesseeName.MiddleName) Then
                                sprIncomeDetails_Sheet1.Cells(i, 2).Text = ITR2Json.ITR.ITR2.PartA_GEN1.PersonalInfo.AssesseeName.MiddleName

                            End If

                            If Not IsNothing(ITR2Json.ITR.ITR2.PartA_GEN1.PersonalInfo.DOB) Then
                                sprIncomeDetails_Sheet1.Cells(i, 3).Text = Format(CDate(ITR2Json.ITR.ITR2.PartA_GEN1.PersonalInfo.DOB), "dd/MM/yyyy")
                            End If


                            If Not IsNothing(autoformname) Then
                                sprIncomeDetails_Sheet1.Cells(i, 4).Text = autoformname
                            End If
                            sprIncomeDetails_Sheet1.Cells(i, 5).Text = file.FullName

                            If Not IsNothing(ITR2Json.ITR.ITR2.Form_ITR2.AssessmentYear) Then
                                sprIncomeDetails_Sheet1.Cells(i, 6).Text = ITR2Json.ITR.ITR2.Form_ITR2.AssessmentYear
                            End If

                            i = i + 1

                        End If

                    Case "ITR-3"
                        Dim ITR3Json As New BriteRex.API21.ITR3_23MainJson

                        ' The ITR-3 class for 2023; the year in column 6 comes from Form_ITR3.
                        ITR3Json = Newtonsoft.Json.JsonConvert.DeserializeObject(Of BriteRex.API21.ITR3_23MainJson)(jsonimport)
                        If Not IsNothing(ITR3Json.ITR) Then
                            Dim ITR3_Assessee_FirstName, ITR3_Assessee_MiddleName, ITR3_Assessee_LastName As String
                            ITR3_Assessee_FirstName = ITR3Json.ITR.ITR3.PartA_GEN1.PersonalInfo.AssesseeName.FirstName
                            ITR3_Assessee_MiddleName = ITR3Json.ITR.ITR3.PartA_GEN1.PersonalInfo.AssesseeName.MiddleName
                            ITR3_Assessee_LastName = ITR3Json.ITR.ITR3.PartA_GEN1.PersonalInfo.AssesseeName.SurNameOrOrgName

                            If i >= sprIncomeDetails_Sheet1.RowCount - 1 Then
                                sprIncomeDetails_Sheet1.RowCount += 1
                            End If

                            If Not IsNothing(ITR3Json.ITR.ITR3.PartA_GEN1.PersonalInfo.AssesseeName) Then
                                sprIncomeDetails_Sheet1.Cells(i, 0).Text = ITR3_Assessee_FirstName + " " + ITR3_Assessee_MiddleName + " " + ITR3_Assessee_LastName
                            End If
                            If Not IsNothing(ITR3Json.ITR.ITR3.PartA_GEN1.PersonalInfo.PAN) Then
                                sprIncomeDetails_Sheet1.Cells(i, 1).Text = ITR3Json.ITR.ITR3.PartA_GEN1.PersonalInfo.PAN
                            End If
                            If Not IsNothing(ITR3Json.ITR.ITR3.PartA_GEN1.PersonalInfo.AssesseeName.MiddleName) Then
                                sprIncomeDetails_Sheet1.Cells(i, 2).Text = ITR3Json.ITR.ITR3.PartA_GEN1.PersonalInfo.AssesseeName.MiddleName

                            End If

                            If Not IsNothing(ITR3Json.ITR.ITR3.PartA_GEN1.PersonalInfo.DOB) Then
                                sprIncomeDetails_Sheet1.Cells(i, 3).Text = Format(CDate(ITR3Json.ITR.ITR3.PartA_GEN1.PersonalInfo.DOB), "dd/MM/yyyy")
                            End If


                            If Not IsNothing(autoformname) Then
                                sprIncomeDetails_Sheet1.Cells(i, 4).Text = autoformname
                            End If
                            sprIncomeDetails_Sheet1.Cells(i, 5).Text = file.FullName

                            If Not IsNothing(ITR3Json.ITR.ITR3.Form_ITR3.AssessmentYear) Then
                                sprIncomeDetails_Sheet1.Cells(i, 6).Text = ITR3Json.ITR.ITR3.Form_ITR3.AssessmentYear
                            End If

                            i = i + 1

                        End If

                    Case "ITR-4"
                        Dim ITR4Json As New BriteRex.API21.ITR4_23MainJson

                        ' The ITR-4 class for 2023, with PersonalInfo directly under the form.
                        ITR4Json = Newtonsoft.Json.JsonConvert.DeserializeObject(Of BriteRex.API21.ITR4_23MainJson)(jsonimport)
                        If Not IsNothing(ITR4Json.ITR) Then
                            Dim ITR4_Assessee_FirstName, ITR4_Assessee_MiddleName, ITR4_Assessee_LastName As String
                            ITR4_Assessee_FirstName = ITR4Json.ITR.ITR4.PersonalInfo.AssesseeName.FirstName
                            ITR4_Assessee_MiddleName = ITR4Json.ITR.ITR4.PersonalInfo.AssesseeName.MiddleName
                            ITR4_Assessee_LastName = ITR4Json.ITR.ITR4.PersonalInfo.AssesseeName.SurNameOrOrgName

                            If i >= sprIncomeDetails_Sheet1.RowCount - 1 Then
                                sprIncomeDetails_Sheet1.RowCount += 1
                            End If

                            If Not IsNothing(ITR4Json.ITR.ITR4.PersonalInfo.AssesseeName) Then
                                sprIncomeDetails_Sheet1.Cells(i, 0).Text = ITR4_Assessee_FirstName + " " + ITR4_Assessee_MiddleName + " " + ITR4_Assessee_LastName
                            End If
                            If Not IsNothing(ITR4Json.ITR.ITR4.PersonalInfo.PAN) Then
                                sprIncomeDetails_Sheet1.Cells(i, 1).Text = ITR4Json.ITR.ITR4.PersonalInfo.PAN
                            End If
                            If Not IsNothing(ITR4Json.ITR.ITR4.PersonalInfo.AssesseeName.MiddleName) Then
                                sprIncomeDetails_Sheet1.Cells(i, 2).Text = ITR4Json.ITR.ITR4.PersonalInfo.AssesseeName.MiddleName

                            End If

                            If Not IsNothing(ITR4Json.ITR.ITR4.PersonalInfo.DOB) Then
                                sprIncomeDetails_Sheet1.Cells(i, 3).Text = Format(CDate(ITR4Json.ITR.ITR4.PersonalInfo.DOB), "dd/MM/yyyy")
                            End If


                            If Not IsNothing(autoformname) Then
                                sprIncomeDetails_Sheet1.Cells(i, 4).Text = autoformname
                            End If
                            sprIncomeDetails_Sheet1.Cells(i, 5).Text = file.FullName

                            If Not IsNothing(ITR4Json.ITR.ITR4.Form_ITR4.AssessmentYear) Then
                                sprIncomeDetails_Sheet1.Cells(i, 6).Text = ITR4Json.ITR.ITR4.Form_ITR4.AssessmentYear
                            End If

                            i = i + 1
                        End If

                    Case "ITR-5"
                        Dim ITR5Json As New BriteRex.API21.ITR5_23MainJson

                        ' The ITR-5 class for 2023, with organisation data under
                        ' PartA_GEN1.OrgFirmInfo.
                        ITR5Json = Newtonsoft.Json.JsonConvert.DeserializeObject(Of BriteRex.API21.ITR5_23MainJson)(jsonimport)
                        If Not IsNothing(ITR5Json.ITR) Then
                            Dim ITR5_OrgFirmInfo As String
                            ITR5_OrgFirmInfo = ITR5Json.ITR.ITR5.PartA_GEN1.OrgFirmInfo.AssesseeName.SurNameOrOrgName

                            If i >= sprIncomeDetails_Sheet1.RowCount - 1 Then
                                sprIncomeDetails_Sheet1.RowCount += 1
                            End If

                            If Not IsNothing(ITR5Json.ITR.ITR5.PartA_GEN1.OrgFirmInfo.AssesseeName) Then
                                sprIncomeDetails_Sheet1.Cells(i, 0).Text = ITR5_OrgFirmInfo
                            End If
                            If Not IsNothing(ITR5Json.ITR.ITR5.PartA_GEN1.OrgFirmInfo.PAN) Then
                                sprIncomeDetails_Sheet1.Cells(i, 1).Text = ITR5Json.ITR.ITR5.PartA_GEN1.OrgFirmInfo.PAN
                            End If
                            If Not IsNothing(ITR5Json.ITR.ITR5.PartA_GEN1.OrgFirmInfo.AssesseeName.OrgOldName) Then
                                sprIncomeDetails_Sheet1.Cells(i, 2).Text = ITR5Json.ITR.ITR5.PartA_GEN1.OrgFirmInfo.AssesseeName.OrgOldName

                            End If

                            If Not IsNothing(ITR5Json.ITR.ITR5.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp) Then
                                sprIncomeDetails_Sheet1.Cells(i, 3).Text = Format(CDate(ITR5Json.ITR.ITR5.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp), "dd/MM/yyyy")
                            End If


                            If Not IsNothing(autoformname) Then
                                sprIncomeDetails_Sheet1.Cells(i, 4).Text = autoformname
                            End If
                            sprIncomeDetails_Sheet1.Cells(i, 5).Text = file.FullName

                            If Not IsNothing(ITR5Json.ITR.ITR5.Form_ITR5.AssessmentYear) Then
                                sprIncomeDetails_Sheet1.Cells(i, 6).Text = ITR5Json.ITR.ITR5.Form_ITR5.AssessmentYear
                            End If

                            i = i + 1
                        End If

                    Case "ITR-6"
                        Dim ITR6Json As New BriteRex.API21.ITR6_23MainJson

                        ' The ITR-6 class for 2023, with OrgOldName in column 2.
                        ITR6Json = Newtonsoft.Json.JsonConvert.DeserializeObject(Of BriteRex.API21.ITR6_23MainJson)(jsonimport)
                        If Not IsNothing(ITR6Json.ITR) Then
                            Dim ITR6_OrgFirmInfo As String
                            ITR6_OrgFirmInfo = ITR6Json.ITR.ITR6.PartA_GEN1.OrgFirmInfo.AssesseeName.SurNameOrOrgName

                            If i >= sprIncomeDetails_Sheet1.RowCount - 1 Then
                                sprIncomeDetails_Sheet1.RowCount += 1
                            End If

                            If Not IsNothing(ITR6Json.ITR.ITR6.PartA_GEN1.OrgFirmInfo.AssesseeName) Then
                                sprIncomeDetails_Sheet1.Cells(i, 0).Text = ITR6_OrgFirmInfo
                            End If

                            If Not IsNothing(ITR6Json.ITR.ITR6.PartA_GEN1.OrgFirmInfo.PAN) Then
                                sprIncomeDetails_Sheet1.Cells(i, 1).Text = ITR6Json.ITR.ITR6.PartA_GEN1.OrgFirmInfo.PAN
                            End If

                            If Not IsNothing(ITR6Json.ITR.ITR6.PartA_GEN1.OrgFirmInfo.AssesseeName.OrgOldName) Then
                                sprIncomeDetails_Sheet1.Cells(i, 2).Text = ITR6Json.ITR.ITR6.PartA_GEN1.OrgFirmInfo.AssesseeName.OrgOldName
                            End If

                            If Not IsNothing(ITR6Json.ITR.ITR6.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp) Then
                                sprIncomeDetails_Sheet1.Cells(i, 3).Text = Format(CDate(ITR6Json.ITR.ITR6.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp), "dd/MM/yyyy")
                            End If


                            If Not IsNothing(autoformname) Then
                                sprIncomeDetails_Sheet1.Cells(i, 4).Text = autoformname
                            End If
                            sprIncomeDetails_Sheet1.Cells(i, 5).Text = file.FullName

                            If Not IsNothing(ITR6Json.ITR.ITR6.Form_ITR6.AssessmentYear) Then
                                sprIncomeDetails_Sheet1.Cells(i, 6).Text = ITR6Json.ITR.ITR6.Form_ITR6.AssessmentYear
                            End If

                            i = i + 1
                        End If

                    Case "ITR-7"
                        Dim ITR7Json As New BriteRex.API21.ITR7_23MainJson

                        ' The ITR-7 class for 2023, with SurNameOrOrgName in both column 0 and
                        ' column 2.
                        ITR7Json = Newtonsoft.Json.JsonConvert.DeserializeObject(Of BriteRex.API21.ITR7_23MainJson)(jsonimport)
                        If Not IsNothing(ITR7Json.ITR) Then
                            Dim ITR7_OrgFirmInfo As String
                            ITR7_OrgFirmInfo = ITR7Json.ITR.ITR7.PartA_GEN1.OrgFirmInfo.AssesseeName.SurNameOrOrgName

                            If i >= sprIncomeDetails_Sheet1.RowCount - 1 Then
                                sprIncomeDetails_Sheet1.RowCount += 1
                            End If

                            If Not IsNothing(ITR7Json.ITR.ITR7.PartA_GEN1.OrgFirmInfo.AssesseeName) Then
                                sprIncomeDetails_Sheet1.Cells(i, 0).Text = ITR7_OrgFirmInfo
                            End If

                            If Not IsNothing(ITR7Json.ITR.ITR7.PartA_GEN1.OrgFirmInfo.PAN) Then
                                sprIncomeDetails_Sheet1.Cells(i, 1).Text = ITR7Json.ITR.ITR7.PartA_GEN1.OrgFirmInfo.PAN
                            End If

                            If Not IsNothing(ITR7Json.ITR.ITR7.PartA_GEN1.OrgFirmInfo.AssesseeName.SurNameOrOrgName) Then
                                ' Same column 2 choice as the other ITR-7 blocks, so rows from
                                ' different years line up column for column.
                                sprIncomeDetails_Sheet1.Cells(i, 2).Text = ITR7Json.ITR.ITR7.PartA_GEN1.OrgFirmInfo.AssesseeName.SurNameOrOrgName
                            End If

                            If Not IsNothing(ITR7Json.ITR.ITR7.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp) Then
                                sprIncomeDetails_Sheet1.Cells(i, 3).Text = Format(CDate(ITR7Json.ITR.ITR7.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp), "dd/MM/yyyy")
                            End If


                            If Not IsNothing(autoformname) Then
                                sprIncomeDetails_Sheet1.Cells(i, 4).Text = autoformname
                            End If
                            sprIncomeDetails_Sheet1.Cells(i, 5).Text = file.FullName

                            If Not IsNothing(ITR7Json.ITR.ITR7.Form_ITR7.AssessmentYear) Then
                                sprIncomeDetails_Sheet1.Cells(i, 6).Text = ITR7Json.ITR.ITR7.Form_ITR7.AssessmentYear
                            End If

                            i = i + 1
                        End If
                End Select
            Else
                ' Reached for any numeric year that is neither 2021 or earlier, 2022 nor 2023. For
                ' ITR-1 to ITR-6 it binds the _24 classes. A year such as 2030 therefore lands
                ' here too and is read with those classes.
                Select Case autoformname

                    Case "ITR-1"
                        Dim ITR1Json As New BriteRex.API21.ITR1_24MainJson

                        ' The ITR-1 class of the _24 family; paths and columns match the other
                        ' ITR-1 blocks.
                        ITR1Json = Newtonsoft.Json.JsonConvert.DeserializeObject(Of BriteRex.API21.ITR1_24MainJson)(jsonimport)
                        If Not IsNothing(ITR1Json.ITR) Then
                            Dim ITR1_Assessee_FirstName, ITR1_Assessee_MiddleName, ITR1_Assessee_LastName As String
                            ITR1_Assessee_FirstName = ITR1Json.ITR.ITR1.PersonalInfo.AssesseeName.FirstName
                            ITR1_Assessee_MiddleName = ITR1Json.ITR.ITR1.PersonalInfo.AssesseeName.MiddleName
                            ITR1_Assessee_LastName = ITR1Json.ITR.ITR1.PersonalInfo.AssesseeName.SurNameOrOrgName

                            If i >= sprIncomeDetails_Sheet1.RowCount - 1 Then
                                sprIncomeDetails_Sheet1.RowCount += 1
                            End If

                            If Not IsNothing(ITR1Json.ITR.ITR1.PersonalInfo.AssesseeName) Then
                                sprIncomeDetails_Sheet1.Cells(i, 0).Text = ITR1_Assessee_FirstName + " " + ITR1_Assessee_MiddleName + " " + ITR1_Assessee_LastName
                            End If
                            If Not IsNothing(ITR1Json.ITR.ITR1.PersonalInfo.PAN) Then
                                sprIncomeDetails_Sheet1.Cells(i, 1).Text = ITR1Json.ITR.ITR1.PersonalInfo.PAN
                            End If
                            If Not IsNothing(ITR1Json.ITR.ITR1.PersonalInfo.AssesseeName.MiddleName) Then
                                sprIncomeDetails_Sheet1.Cells(i, 2).Text = ITR1Json.ITR.ITR1.PersonalInfo.AssesseeName.MiddleName

                            End If

                            If Not IsNothing(ITR1Json.ITR.ITR1.PersonalInfo.DOB) Then
                                sprIncomeDetails_Sheet1.Cells(i, 3).Text = Format(CDate(ITR1Json.ITR.ITR1.PersonalInfo.DOB), "dd/MM/yyyy")
                            End If


                            If Not IsNothing(autoformname) Then
                                sprIncomeDetails_Sheet1.Cells(i, 4).Text = autoformname
                            End If
                            sprIncomeDetails_Sheet1.Cells(i, 5).Text = file.FullName

                            If Not IsNothing(ITR1Json.ITR.ITR1.Form_ITR1.AssessmentYear) Then
                                sprIncomeDetails_Sheet1.Cells(i, 6).Text = ITR1Json.ITR.ITR1.Form_ITR1.AssessmentYear
                            End If

                            i = i + 1

                        End If

                    Case "ITR-2"
                        Dim ITR2Json As New BriteRex.API21.ITR2_24MainJson

                        ' The ITR-2 class of the _24 family, read through PartA_GEN1.PersonalInfo.
                        ITR2Json = Newtonsoft.Json.JsonConvert.DeserializeObject(Of BriteRex.API21.ITR2_24MainJson)(jsonimport)
                        If Not IsNothing(ITR2Json.ITR) Then
                            Dim ITR2_Assessee_FirstName, ITR2_Assessee_MiddleName, ITR2_Assessee_LastName As String
                            ITR2_Assessee_FirstName = ITR2Json.ITR.ITR2.PartA_GEN1.PersonalInfo.AssesseeName.FirstName
                            ITR2_Assessee_MiddleName = ITR2Json.ITR.ITR2.PartA_GEN1.PersonalInfo.AssesseeName.MiddleName
                            ITR2_Assessee_LastName = ITR2Json.ITR.ITR2.PartA_GEN1.PersonalInfo.AssesseeName.SurNameOrOrgName

                            If i >= sprIncomeDetails_Sheet1.RowCount - 1 Then
                                sprIncomeDetails_Sheet1.RowCount += 1
                            End If

                            If Not IsNothing(ITR2Json.ITR.ITR2.PartA_GEN1.PersonalInfo.AssesseeName) Then
                                sprIncomeDetails_Sheet1.Cells(i, 0).Text = ITR2_Assessee_FirstName + " " + ITR2_Assessee_MiddleName + " " + ITR2_Assessee_LastName
                            End If
                            If Not IsNothing(ITR2Json.ITR.ITR2.PartA_GEN1.PersonalInfo.PAN) Then
                                sprIncomeDetails_Sheet1.Cells(i, 1).Text = ITR2Json.ITR.ITR2.PartA_GEN1.PersonalInfo.PAN
                            End If
                            If Not IsNothing(ITR2Json.ITR.ITR2.PartA_GEN1.PersonalInfo.AssesseeName.MiddleName) Then
                                sprIncomeDetails_Sheet1.Cells(i, 2).Text = ITR2Json.ITR.ITR2.PartA_GEN1.PersonalInfo.AssesseeName.MiddleName

                            End If

                            If Not IsNothing(ITR2Json.ITR.ITR2.PartA_GEN1.PersonalInfo.DOB) Then
                                sprIncomeDetails_Sheet1.Cells(i, 3).Text = Format(CDate(ITR2Json.ITR.ITR2.PartA_GEN1.PersonalInfo.DOB), "dd/MM/yyyy")
                            End If


                            If Not IsNothing(autoformname) Then
                                sprIncomeDetails_Sheet1.Cells(i, 4).Text = autoformname
                            End If
                            sprIncomeDetails_Sheet1.Cells(i, 5).Text = file.FullName

                            If Not IsNothing(ITR2Json.ITR.ITR2.Form_ITR2.AssessmentYear) Then
                                sprIncomeDetails_Sheet1.Cells(i, 6).Text = ITR2Json.ITR.ITR2.Form_ITR2.AssessmentYear
                            End If

                            i = i + 1

                        End If

                    Case "ITR-3"
                        Dim ITR3Json As New BriteRex.API21.ITR3_24MainJson

                        ' The ITR-3 class of the _24 family; Form_ITR3 supplies column 6.
                        ITR3Json = Newtonsoft.Json.JsonConvert.DeserializeObject(Of BriteRex.API21.ITR3_24MainJson)(jsonimport)
                        If Not IsNothing(ITR3Json.ITR) Then
                            Dim ITR3_Assessee_FirstName, ITR3_Assessee_MiddleName, ITR3_Assessee_LastName As String
                            ITR3_Assessee_FirstName = ITR3Json.ITR.ITR3.PartA_GEN1.PersonalInfo.AssesseeName.FirstName
                            ITR3_Assessee_MiddleName = ITR3Json.ITR.ITR3.PartA_GEN1.PersonalInfo.AssesseeName.MiddleName
                            ITR3_Assessee_LastName = ITR3Json.ITR.ITR3.PartA_GEN1.PersonalInfo.AssesseeName.SurNameOrOrgName

                            If i >= sprIncomeDetails_Sheet1.RowCount - 1 Then
                                sprIncomeDetails_Sheet1.RowCount += 1
                            End If

                            If Not IsNothing(ITR3Json.ITR.ITR3.PartA_GEN1.PersonalInfo.AssesseeName) Then
                                sprIncomeDetails_Sheet1.Cells(i, 0).Text = ITR3_Assessee_FirstName + " " + ITR3_Assessee_MiddleName + " " + ITR3_Assessee_LastName
                            End If
                            If Not IsNothing(ITR3Json.ITR.ITR3.PartA_GEN1.PersonalInfo.PAN) Then
                                sprIncomeDetails_Sheet1.Cells(i, 1).Text = ITR3Json.ITR.ITR3.PartA_GEN1.PersonalInfo.PAN
                            End If
                            If Not IsNothing(ITR3Json.ITR.ITR3.PartA_GEN1.PersonalInfo.AssesseeName.MiddleName) Then
                                sprIncomeDetails_Sheet1.Cells(i, 2).Text = ITR3Json.ITR.ITR3.PartA_GEN1.PersonalInfo.AssesseeName.MiddleName

                            End If

                            If Not IsNothing(ITR3Json.ITR.ITR3.PartA_GEN1.PersonalInfo.DOB) Then
                                sprIncomeDetails_Sheet1.Cells(i, 3).Text = Format(CDate(ITR3Json.ITR.ITR3.PartA_GEN1.PersonalInfo.DOB), "dd/MM/yyyy")
                            End If


                            If Not IsNothing(autoformname) Then
                                sprIncomeDetails_Sheet1.Cells(i, 4).Text = autoformname
                            End If
                            sprIncomeDetails_Sheet1.Cells(i, 5).Text = file.FullName

                            If Not IsNothing(ITR3Json.ITR.ITR3.Form_ITR3.AssessmentYear) Then
                                sprIncomeDetails_Sheet1.Cells(i, 6).Text = ITR3Json.ITR.ITR3.Form_ITR3.AssessmentYear
                            End If

                            i = i + 1

                        End If

                    Case "ITR-4"
                        Dim ITR4Json As New BriteRex.API21.ITR4_24MainJson

                        ' The ITR-4 class of the _24 family, with PersonalInfo directly under the
                        ' form.
                        ITR4Json = Newtonsoft.Json.JsonConvert.DeserializeObject(Of BriteRex.API21.ITR4_24MainJson)(jsonimport)
                        If Not IsNothing(ITR4Json.ITR) Then
                            Dim ITR4_Assessee_FirstName, ITR4_Assessee_MiddleName, ITR4_Assessee_LastName As String
                            ITR4_Assessee_FirstName = ITR4Json.ITR.ITR4.PersonalInfo.AssesseeName.FirstName
                            ITR4_Assessee_MiddleName = ITR4Json.ITR.ITR4.PersonalInfo.AssesseeName.MiddleName
                            ITR4_Assessee_LastName = ITR4Json.ITR.ITR4.PersonalInfo.AssesseeName.SurNameOrOrgName

                            If i >= sprIncomeDetails_Sheet1.RowCount - 1 Then
                                sprIncomeDetails_Sheet1.RowCount += 1
                            End If

                            If Not IsNothing(ITR4Json.ITR.ITR4.PersonalInfo.AssesseeName) Then
                                sprIncomeDetails_Sheet1.Cells(i, 0).Text = ITR4_Assessee_FirstName + " " + ITR4_Assessee_MiddleName + " " + ITR4_Assessee_LastName
                            End If
                            If Not IsNothing(ITR4Json.ITR.ITR4.PersonalInfo.PAN) Then
                                sprIncomeDetails_Sheet1.Cells(i, 1).Text = ITR4Json.ITR.ITR4.PersonalInfo.PAN
                            End If
                            If Not IsNothing(ITR4Json.ITR.ITR4.PersonalInfo.AssesseeName.MiddleName) Then
                                sprIncomeDetails_Sheet1.Cells(i, 2).Text = ITR4Json.ITR.ITR4.PersonalInfo.AssesseeName.MiddleName

                            End If

                            If Not IsNothing(ITR4Json.ITR.ITR4.PersonalInfo.DOB) Then
                                sprIncomeDetails_Sheet1.Cells(i, 3).Text = Format(CDate(ITR4Json.ITR.ITR4.PersonalInfo.DOB), "dd/MM/yyyy")
                            End If


                            If Not IsNothing(autoformname) Then
                                sprIncomeDetails_Sheet1.Cells(i, 4).Text = autoformname
                            End If
                            sprIncomeDetails_Sheet1.Cells(i, 5).Text = file.FullName

                            If Not IsNothing(ITR4Json.ITR.ITR4.Form_ITR4.AssessmentYear) Then
                                sprIncomeDetails_Sheet1.Cells(i, 6).Text = ITR4Json.ITR.ITR4.Form_ITR4.AssessmentYear
                            End If

                            i = i + 1
                        End If

                    Case "ITR-5"
                        Dim ITR5Json As New BriteRex.API21.ITR5_24MainJson

                        ' The ITR-5 class of the _24 family, with OrgFirmInfo paths and OrgOldName
                        ' in column 2.
                        ITR5Json = Newtonsoft.Json.JsonConvert.DeserializeObject(Of BriteRex.API21.ITR5_24MainJson)(jsonimport)
                        If Not IsNothing(ITR5Json.ITR) Then
                            Dim ITR5_OrgFirmInfo As String
                            ITR5_OrgFirmInfo = ITR5Json.ITR.ITR5.PartA_GEN1.OrgFirmInfo.AssesseeName.SurNameOrOrgName

                            If i >= sprIncomeDetails_Sheet1.RowCount - 1 Then
                                sprIncomeDetails_Sheet1.RowCount += 1
                            End If

                            If Not IsNothing(ITR5Json.ITR.ITR5.PartA_GEN1.OrgFirmInfo.AssesseeName) Then
                                sprIncomeDetails_Sheet1.Cells(i, 0).Text = ITR5_OrgFirmInfo
                            End If
                            If Not IsNothing(ITR5Json.ITR.ITR5.PartA_GEN1.OrgFirmInfo.PAN) Then
                                sprIncomeDetails_Sheet1.Cells(i, 1).Text = ITR5Json.ITR.ITR5.PartA_GEN1.OrgFirmInfo.PAN
                            End If
                            If Not IsNothing(ITR5Json.ITR.ITR5.PartA_GEN1.OrgFirmInfo.AssesseeName.OrgOldName) Then
                                sprIncomeDetails_Sheet1.Cells(i, 2).Text = ITR5Json.ITR.ITR5.PartA_GEN1.OrgFirmInfo.AssesseeName.OrgOldName

                            End If

                            If Not IsNothing(ITR5Json.ITR.ITR5.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp) Then
                                sprIncomeDetails_Sheet1.Cells(i, 3).Text = Format(CDate(ITR5Json.ITR.ITR5.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp), "dd/MM/yyyy")
                            End If


                            If Not IsNothing(autoformname) Then
                                sprIncomeDetails_Sheet1.Cells(i, 4).Text = autoformname
                            End If
                            sprIncomeDetails_Sheet1.Cells(i, 5).Text = file.FullName

                            If Not IsNothing(ITR5Json.ITR.ITR5.Form_ITR5.AssessmentYear) Then
                                sprIncomeDetails_Sheet1.Cells(i, 6).Text = ITR5Json.ITR.ITR5.Form_ITR5.AssessmentYear
                            End If

                            i = i + 1
                        End If

                    Case "ITR-6"
                        Dim ITR6Json As New BriteRex.API21.ITR6_24MainJson

                        ' The ITR-6 class of the _24 family, laid out like ITR-5.
                        ITR6Json = Newtonsoft.Json.JsonConvert.DeserializeObject(Of BriteRex.API21.ITR6_24MainJson)(jsonimport)
                        If Not IsNothing(ITR6Json.ITR) Then
                            Dim ITR6_OrgFirmInfo As String
                            ITR6_OrgFirmInfo = ITR6Json.ITR.ITR6.PartA_GEN1.OrgFirmInfo.AssesseeName.SurNameOrOrgName

                            If i >= sprIncomeDetails_Sheet1.RowCount - 1 Then
                                sprIncomeDetails_Sheet1.RowCount += 1
                            End If

                            If Not IsNothing(ITR6Json.ITR.ITR6.PartA_GEN1.OrgFirmInfo.AssesseeName) Then
                                sprIncomeDetails_Sheet1.Cells(i, 0).Text = ITR6_OrgFirmInfo
                            End If

                            If Not IsNothing(ITR6Json.ITR.ITR6.PartA_GEN1.OrgFirmInfo.PAN) Then
                                sprIncomeDetails_Sheet1.Cells(i, 1).Text = ITR6Json.ITR.ITR6.PartA_GEN1.OrgFirmInfo.PAN
                            End If

                            If Not IsNothing(ITR6Json.ITR.ITR6.PartA_GEN1.OrgFirmInfo.AssesseeName.OrgOldName) Then
                                sprIncomeDetails_Sheet1.Cells(i, 2).Text = ITR6Json.ITR.ITR6.PartA_GEN1.OrgFirmInfo.AssesseeName.OrgOldName
                            End If

                            If Not IsNothing(ITR6Json.ITR.ITR6.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp) Then
                                sprIncomeDetails_Sheet1.Cells(i, 3).Text = Format(CDate(ITR6Json.ITR.ITR6.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp), "dd/MM/yyyy")
                            End If


                            If Not IsNothing(autoformname) Then
                                sprIncomeDetails_Sheet1.Cells(i, 4).Text = autoformname
                            End If
                            sprIncomeDetails_Sheet1.Cells(i, 5).Text = file.FullName

                            If Not IsNothing(ITR6Json.ITR.ITR6.Form_ITR6.AssessmentYear) Then
                                sprIncomeDetails_Sheet1.Cells(i, 6).Text = ITR6Json.ITR.ITR6.Form_ITR6.AssessmentYear
                            End If

                            i = i + 1
                        End If

                    Case "ITR-7"
                        ' In this branch ITR-7 files are bound to ITR7_22MainJson, the same class
                        ' the 2022 branch uses, not a _24 class.
                        Dim ITR7Json As New BriteRex.API21.ITR7_22MainJson

                        ' Because the 2022 class is used, the JSON members read here are those
                        ' defined by ITR7_22MainJson. The paths below are the same as in the 2022
                        ' ITR-7 block.
                        ITR7Json = Newtonsoft.Json.JsonConvert.DeserializeObject(Of BriteRex.API21.ITR7_22MainJson)(jsonimport)
                        If Not IsNothing(ITR7Json.ITR) Then
                            Dim ITR7_OrgFirmInfo As String
                            ITR7_OrgFirmInfo = ITR7Json.ITR.ITR7.PartA_GEN1.OrgFirmInfo.AssesseeName.SurNameOrOrgName

                            If i >= sprIncomeDetails_Sheet1.RowCount - 1 Then
                                sprIncomeDetails_Sheet1.RowCount += 1
                            End If

                            If Not IsNothing(ITR7Json.ITR.ITR7.PartA_GEN1.OrgFirmInfo.AssesseeName) Then
                                sprIncomeDetails_Sheet1.Cells(i, 0).Text = ITR7_OrgFirmInfo
                            End If

                            If Not IsNothing(ITR7Json.ITR.ITR7.PartA_GEN1.OrgFirmInfo.PAN) Then
                                sprIncomeDetails_Sheet1.Cells(i, 1).Text = ITR7Json.ITR.ITR7.PartA_GEN1.OrgFirmInfo.PAN
                            End If

                            If Not IsNothing(ITR7Json.ITR.ITR7.PartA_GEN1.OrgFirmInfo.AssesseeName.SurNameOrOrgName) Then
                                ' Column 2 repeats the organisation name, as in every ITR-7 block.
                                sprIncomeDetails_Sheet1.Cells(i, 2).Text = ITR7Json.ITR.ITR7.PartA_GEN1.OrgFirmInfo.AssesseeName.SurNameOrOrgName
                            End If

                            If Not IsNothing(ITR7Json.ITR.ITR7.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp) Then
                                sprIncomeDetails_Sheet1.Cells(i, 3).Text = Format(CDate(ITR7Json.ITR.ITR7.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp), "dd/MM/yyyy")
                            End If


                            If Not IsNothing(autoformname) Then
                                sprIncomeDetails_Sheet1.Cells(i, 4).Text = autoformname
                            End If
                            sprIncomeDetails_Sheet1.Cells(i, 5).Text = file.FullName

                            If Not IsNothing(ITR7Json.ITR.ITR7.Form_ITR7.AssessmentYear) Then
                                sprIncomeDetails_Sheet1.Cells(i, 6).Text = ITR7Json.ITR.ITR7.Form_ITR7.AssessmentYear
                            End If

                            ' Advances to the next row only after this ITR-7 file has been
                            ' written, as in every other Case.
                            i = i + 1
                        End If
                End Select
            End If
        Next
        ' Shown after the last file even when no row was added, for example when the folder holds
        ' no .json files or none match a Case. It is not reached if any file throws.
        MsgBox("successfully Loaded")
    End Sub
End Class
