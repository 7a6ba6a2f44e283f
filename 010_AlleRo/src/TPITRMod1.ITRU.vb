' Members of the shared module and helper classes that the ITR-4 updated-return screens call and that
' 001's TPITRMod1 (linked here) lacks: they stand in 004's copy of the module (ElveTra.TPITRMod1,
' clsITRItems, clsNewRegimeTaxCal, JsonValidationSW), written here in Visual Basic.
Imports System.IO
Imports BriteRex.API21
Imports FarPoint.Win.Spread

Partial Module TPITRMod1
    Public strSWID As String

    ''' <summary>
    ''' Only a Yes click returns Yes; any other result of the Yes/No box is reported as No.
    ''' </summary>
    Public Function ShowDialogMSG(ByVal strMessage As String) As DialogResult
        If MessageBox.Show(strMessage, Application.ProductName.ToString(), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            Return DialogResult.Yes
        End If
        Return DialogResult.No
    End Function

    ''' <summary>
    ''' The generated return rewritten on one line without indentation, the form in which it is uploaded.
    ''' </summary>
    Public Sub ConvertJSONToString(ByVal strFilePath As String, ByVal intITR As Integer)
        ' The file is parsed into a JToken and written back in place with Formatting.None, so
        ' indentation and line breaks disappear. A file that is not valid JSON throws before
        ' anything is overwritten.
        Dim objJson = Newtonsoft.Json.Linq.JToken.Parse(File.ReadAllText(strFilePath))
        File.WriteAllText(strFilePath, objJson.ToString(Newtonsoft.Json.Formatting.None))
    End Sub

    ''' <summary>
    ''' This maps a dropdown text to its code, and get80DDUserTypeText does the reverse. Any other
    ''' text, including an empty one, gives "0".
    ''' </summary>
    Public Function get80DDUserTypeInt(ByVal strText As String) As String
        Select Case strText
            Case "Dependent person with Disability" : Return "1"
            Case "Dependent person with Severe Disability" : Return "2"
            Case Else : Return "0"
        End Select
    End Function

    Public Function get80DDUserTypeText(ByVal strText As String) As String
        Select Case strText
            Case "1" : Return "Dependent person with Disability"
            Case "2" : Return "Dependent person with Severe Disability"
            Case Else : Return ""
        End Select
    End Function

    ''' <summary>
    ''' "Self or dependent" gives 1, the senior text 2 and the super senior text 3; anything else
    ''' gives "0".
    ''' </summary>
    Public Function get80DDBUserTypeInt(ByVal strText As String) As String
        Select Case strText
            Case "Self or dependent" : Return "1"
            Case "Senior Citizen - Self or dependent" : Return "2"
            Case "Super Senior Citizen - Self or dependent" : Return "3"
            Case Else : Return "0"
        End Select
    End Function

    Public Function get80DDBUserTypeText(ByVal strText As String) As String
        Select Case strText
            Case "1" : Return "Self or dependent"
            Case "2" : Return "Senior Citizen - Self or dependent"
            Case "3" : Return "Super Senior Citizen - Self or dependent"
            Case Else : Return ""
        End Select
    End Function

    ''' <summary>
    ''' Any text other than "Self with disability", including an empty one, gives "2", the severe
    ''' code.
    ''' </summary>
    Public Function get80UUserTypeInt(ByVal strText As String) As String
        Select Case strText
            Case "Self with disability" : Return "1"
            Case Else : Return "2"
        End Select
    End Function

    ''' <summary>
    ''' This is the reverse of get80UUserTypeInt: codes other than 1 and 2 give an empty text.
    ''' </summary>
    Public Function get80UUserTypeText(ByVal strText As String) As String
        Select Case strText
            Case "1" : Return "Self with disability"
            Case "2" : Return "Self with severe disability"
            Case Else : Return ""
        End Select
    End Function

    ''' <summary>
    ''' Gives row i a read-only dropdown for the section: column 3 for the 80-series, column 1 for 89A.
    ''' </summary>
    Public Sub Set80ComboCellTypeText(ByVal strSec As String, ByVal i As Short, ByRef Spread As SheetView)
        Dim ocboTemp As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        ocboTemp.ListWidth = 0
        ocboTemp.MaxDrop = 15
        ' A non-editable combo allows only a choice from the list, so the cell text always matches
        ' one of the strings the get…Int functions expect.
        ocboTemp.Editable = False
        ' Any section other than these four leaves the cell's type unchanged.
        Select Case strSec
            Case "80U"
                ocboTemp.Items = New String() {"Self with disability", "Self with severe disability"}
                Spread.Cells(i, 3).CellType = ocboTemp
            Case "80DD"
                ocboTemp.Items = New String() {"Dependent person with Disability", "Dependent person with Severe Disability"}
                Spread.Cells(i, 3).CellType = ocboTemp
            Case "80DDB"
                ocboTemp.Items = New String() {"Self or dependent", "Senior Citizen - Self or dependent"}
                Spread.Cells(i, 3).CellType = ocboTemp
            Case "89A"
                ' These texts are the ones clsITRItems.Get89ACountry returns, so a stored country
                ' can be shown in this dropdown.
                ocboTemp.Items = New String() {"US-United States", "UK-United Kingdom", "CA-Canada"}
                Spread.Cells(i, 1).CellType = ocboTemp
        End Select
    End Sub
End Module

Friend Class clsITRItems
    Public Shared Function EmployerCategory(ByVal strE As String) As String
        ' A Nothing code is treated as an empty string. That case and any unknown code fall
        ' through to Nothing.
        Select Case If(strE, "")
            Case "CGOV" : Return "Central Government : CGOV"
            Case "SGOV" : Return "State Government : SGOV"
            Case "PSU" : Return "Public Sector Unit : PSU"
            Case "PE" : Return "Pensioners - Central Government : PE"
            Case "PESG" : Return "Pensioners - State Government : PESG"
            Case "PEPS" : Return "Pensioners - Public sector undertaking : PEPS"
            Case "PEO" : Return "Pensioners - Others : PEO"
            Case "OTH" : Return "Others : OTH"
            Case "NA" : Return "Not Applicable : NA"
        End Select
        Return Nothing
    End Function

    ''' <summary>
    ''' The function accepts either the two-letter code or the country name and returns the combined
    ''' text used in the 89A dropdown.
    ''' </summary>
    Public Shared Function Get89ACountry(ByVal strA As String) As String
        Select Case If(strA, "")
            Case "US", "United States" : Return "US-United States"
            Case "UK", "United Kingdom" : Return "UK-United Kingdom"
            Case "CA", "Canada" : Return "CA-Canada"
        End Select
        Return Nothing
    End Function
End Class

Public Class clsNewRegimeTaxCal
    ''' <summary>
    ''' Tax on Income under the new regime slabs (5% from 2.5 lakh rising by 5% every 2.5 lakh to 30% above 15 lakh), rounded.
    ''' </summary>
    Public Function CalcIndTax_NewRegime(ByVal Income As Double) As Double
        ' The limits are the lower edges of the slabs, and the rates apply to the income above
        ' each edge.
        Dim arrLimit() As Double = {250000, 500000, 750000, 1000000, 1250000, 1500000}
        Dim arrRate() As Double = {0.05, 0.1, 0.15, 0.2, 0.25, 0.3}
        Dim dblTax As Double = 0
        ' The loop walks the slabs from the top. Each slab taxes the part of Income above its
        ' limit, and Income is then capped at that limit for the next slab. For 600000: 100000 at
        ' 10% gives 10000, then 250000 at 5% gives 12500, for a total of 22500. Any income of
        ' 250000 or less gives 0.
        For intI As Integer = arrLimit.Length - 1 To 0 Step -1
            If Income > arrLimit(intI) Then
                dblTax += (Income - arrLimit(intI)) * arrRate(intI)
                Income = arrLimit(intI)
            End If
        Next
        ' Math.Round with 0 digits rounds halves to the even whole number.
        Return Math.Round(dblTax, 0)
    End Function
End Class

Public Class JsonValidationSW
    Private Sub SchemaValidation(ByVal strJsonFilePath As String, ByVal strSchemaPath As String)
        ' The schema validator reads the schema from strSchemaPath and checks the file's text
        ' against it.
        Dim myJSV As JSonValidatorResponse = JsonValidator.ValidateITRJson(strSchemaPath, File.ReadAllText(strJsonFilePath))
        Dim strFilePath As String = Path.GetDirectoryName(strJsonFilePath) & "\Validation Error.txt"
        ' An old log is deleted first so that a valid run does not leave earlier errors behind.
        If File.Exists(strFilePath) Then File.Delete(strFilePath)
        If Not myJSV Is Nothing AndAlso myJSV.Valid Then
            ShowMessage("Valid Json File from DIT Json Validator.")
        Else
            Using sw As New StreamWriter(strFilePath)
                For Each errorString As String In myJSV.ErrorList
                    sw.WriteLine(errorString)
                Next
            End Using
            ' The error log is written beside the JSON file. A Yes opens it in Notepad without
            ' waiting for Notepad to close.
            If ShowDialogMSG("Errors Found during validation from Json Schema.  Please refer Error log File.") = DialogResult.Yes Then
                Shell("notepad.exe " & strFilePath, AppWinStyle.MaximizedFocus, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' ITRNo "4U" etc. picks DITSchema\ITR-4U_<year>.json by strAY; an empty myJson lets the user pick the file.
    ''' </summary>
    Public Sub ITRSelection(ByVal ITRNo As String, Optional ByVal myJson As String = "")
        Dim strYear As String
        ' strAY is compared as text, which follows year order because it always has the form
        ' yyyy-yy. For example, "2024-25" gives 2024, and anything before "2022-23" gives 2021.
        If strAY >= "2025-26" Then
            strYear = "2025"
        ElseIf strAY >= "2024-25" Then
            strYear = "2024"
        ElseIf strAY >= "2023-24" Then
            strYear = "2023"
        ElseIf strAY >= "2022-23" Then
            strYear = "2022"
        Else
            strYear = "2021"
        End If
        ' For ITRNo "4U" and year 2024 this gives StartupPath\DITSchema\ITR-4U_2024.json.
        Dim strSchemaPath As String = Application.StartupPath & "\DITSchema\ITR-" & ITRNo & "_" & strYear & ".json"
        ' If the user cancels the file dialog, the routine returns without validating.
        If myJson = "" Then
            Dim objFileDialog As New OpenFileDialog
            objFileDialog.DefaultExt = ".json"
            objFileDialog.Filter = "Json File (*.json)|*.json"
            If objFileDialog.ShowDialog = DialogResult.Cancel Then Exit Sub
            myJson = objFileDialog.FileName
        End If
        SchemaValidation(myJson, strSchemaPath)
    End Sub
End Class
