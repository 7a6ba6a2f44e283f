' Fills the sprIncomeDetails spread sheet with one row per file found in the folder typed in
' txtFilePath, reading the assessee's details from the file's XML tags. The two procedures run the
' same row-building steps and differ only in the file pattern they scan, *.json or *.xml. Each
' file's name, PAN, FatherName, a date, FormName and full path go into columns 0 to 5, starting at
' row 0. The sheet grows as rows are needed, so it may start at any size.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports WindowsApplication1.EClearAppMain_BM
Imports WindowsApplication1.EClearModule_BM
Imports WindowsApplication1.EClearAppTatkal_BM

Imports FarPoint.Win.Spread


Imports WindowsApplication1.EClearModule_BO

Partial Public Class frmImportAssessee
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Parses every *.json file in the folder with the XML parser, so a file is read only if its
    ''' content loads as XML.
    ''' </summary>
    Private Sub LoadMultipleJsonFile()
        Dim i As Short
        Dim strAssesseeName As String

        Dim di As New IO.DirectoryInfo(txtFilePath.Text)
        ' GetFiles gives files in no guaranteed order, so rows may not follow file names; an empty
        ' folder writes nothing.
        Dim aryFi As IO.FileInfo() = di.GetFiles("*.json")
        Dim fi As IO.FileInfo

        i = 0

        For Each fi In aryFi
            Dim xmlDoc As New Xml.XmlDocument
            ' With no resolver, a DTD or external entity named in a file is not fetched while
            ' loading.
            xmlDoc.XmlResolver = Nothing

            Dim subFormName As String = ""

            xmlDoc.Load(fi.FullName)

            ' Files whose tags use the ITRForm prefix are read by their qualified names, such as
            ' ITRForm:PAN; otherwise bare names are used.
            If xmlDoc.InnerXml.Contains("ITRForm:") = True Then
                subFormName = "ITRForm:"
            End If

            ' Once set, this stays active for the rest of the procedure, so from the second file
            ' on a failed Load or CDate is skipped and the loop goes on; a first file that fails
            ' to load still raises.
            On Error Resume Next

            ' Keeps one spare row past the one being written: with RowCount 3, rows 0 and 1 fit,
            ' and at i = 2 the test 2 >= 2 raises it to 4.
            If i >= sprIncomeDetails_Sheet1.RowCount - 1 Then
                sprIncomeDetails_Sheet1.RowCount += 1
            End If

            strAssesseeName = ""
            ' Only the first matching tag counts; parts are joined with single spaces, and Trim
            ' drops the leading space when FirstName is absent, so a lone SurNameOrOrgName "X"
            ' gives "X".
            If xmlDoc.GetElementsByTagName(String.Concat(subFormName, "FirstName")).Count > 0 Then
                strAssesseeName = xmlDoc.GetElementsByTagName(String.Concat(subFormName, "FirstName")).Item(0).InnerText
            End If

            If xmlDoc.GetElementsByTagName(String.Concat(subFormName, "MiddleName")).Count > 0 Then
                strAssesseeName = String.Concat(strAssesseeName, " ", xmlDoc.GetElementsByTagName(String.Concat(subFormName, "MiddleName")).Item(0).InnerText)
            End If

            If xmlDoc.GetElementsByTagName(String.Concat(subFormName, "SurNameOrOrgName")).Count > 0 Then
                strAssesseeName = String.Concat(strAssesseeName, " ", xmlDoc.GetElementsByTagName(String.Concat(subFormName, "SurNameOrOrgName")).Item(0).InnerText)
            End If

            sprIncomeDetails_Sheet1.Cells(i, 0).Text = Trim(strAssesseeName)

            If xmlDoc.GetElementsByTagName(String.Concat(subFormName, "PAN")).Count > 0 Then
                sprIncomeDetails_Sheet1.Cells(i, 1).Text = xmlDoc.GetElementsByTagName(String.Concat(subFormName, "PAN")).Item(0).InnerText
            End If
            If xmlDoc.GetElementsByTagName(String.Concat(subFormName, "FatherName")).Count > 0 Then
                sprIncomeDetails_Sheet1.Cells(i, 2).Text = xmlDoc.GetElementsByTagName(String.Concat(subFormName, "FatherName")).Item(0).InnerText
            End If
            ' DOB, DOI and DateOFFormOrIncorp all write column 3, so when several exist the last
            ' one found wins; CDate parses by the current culture, and a value it cannot parse
            ' leaves the cell as it was.
            If xmlDoc.GetElementsByTagName(String.Concat(subFormName, "DOB")).Count > 0 Then
                sprIncomeDetails_Sheet1.Cells(i, 3).Text = CDate(xmlDoc.GetElementsByTagName(String.Concat(subFormName, "DOB")).Item(0).InnerText).ToString("dd/MM/yyyy")
            End If
            If xmlDoc.GetElementsByTagName(String.Concat(subFormName, "DOI")).Count > 0 Then
                sprIncomeDetails_Sheet1.Cells(i, 3).Text = CDate(xmlDoc.GetElementsByTagName(String.Concat(subFormName, "DOI")).Item(0).InnerText).ToString("dd/MM/yyyy")
            End If
            If xmlDoc.GetElementsByTagName(String.Concat(subFormName, "DateOFFormOrIncorp")).Count > 0 Then
                sprIncomeDetails_Sheet1.Cells(i, 3).Text = CDate(xmlDoc.GetElementsByTagName(String.Concat(subFormName, "DateOFFormOrIncorp")).Item(0).InnerText).ToString("dd/MM/yyyy")
            End If
            If xmlDoc.GetElementsByTagName(String.Concat(subFormName, "FormName")).Count > 0 Then
                sprIncomeDetails_Sheet1.Cells(i, 4).Text = xmlDoc.GetElementsByTagName(String.Concat(subFormName, "FormName")).Item(0).InnerText.ToString
            End If
            ' The full path is kept so the row can be traced back to its file.
            sprIncomeDetails_Sheet1.Cells(i, 5).Text = fi.FullName

            i = i + 1

        Next

    End Sub
    ''' <summary>
    ''' Same steps as LoadMultipleJsonFile, over *.xml files.
    ''' </summary>
    Private Sub LoadMultipleFile()
        Dim i As Short
        Dim strAssesseeName As String

        Dim di As New IO.DirectoryInfo(txtFilePath.Text)
        Dim aryFi As IO.FileInfo() = di.GetFiles("*.xml")
        Dim fi As IO.FileInfo

        i = 0

        For Each fi In aryFi
            Dim xmlDoc As New Xml.XmlDocument
            xmlDoc.XmlResolver = Nothing

            Dim subFormName As String = ""

            xmlDoc.Load(fi.FullName)

            If xmlDoc.InnerXml.Contains("ITRForm:") = True Then
                subFormName = "ITRForm:"
            End If

            ' Covers every later statement and file in this procedure, just as in
            ' LoadMultipleJsonFile.
            On Error Resume Next

            ' With RowCount 1 at i = 0, the test 0 >= 0 grows the sheet to 2 before row 0 is
            ' filled.
            If i >= sprIncomeDetails_Sheet1.RowCount - 1 Then
                sprIncomeDetails_Sheet1.RowCount += 1
            End If

            strAssesseeName = ""
            If xmlDoc.GetElementsByTagName(String.Concat(subFormName, "FirstName")).Count > 0 Then
                strAssesseeName = xmlDoc.GetElementsByTagName(String.Concat(subFormName, "FirstName")).Item(0).InnerText
            End If

            If xmlDoc.GetElementsByTagName(String.Concat(subFormName, "MiddleName")).Count > 0 Then
                strAssesseeName = String.Concat(strAssesseeName, " ", xmlDoc.GetElementsByTagName(String.Concat(subFormName, "MiddleName")).Item(0).InnerText)
            End If

            If xmlDoc.GetElementsByTagName(String.Concat(subFormName, "SurNameOrOrgName")).Count > 0 Then
                strAssesseeName = String.Concat(strAssesseeName, " ", xmlDoc.GetElementsByTagName(String.Concat(subFormName, "SurNameOrOrgName")).Item(0).InnerText)
            End If

            sprIncomeDetails_Sheet1.Cells(i, 0).Text = Trim(strAssesseeName)

            If xmlDoc.GetElementsByTagName(String.Concat(subFormName, "PAN")).Count > 0 Then
                sprIncomeDetails_Sheet1.Cells(i, 1).Text = xmlDoc.GetElementsByTagName(String.Concat(subFormName, "PAN")).Item(0).InnerText
            End If
            If xmlDoc.GetElementsByTagName(String.Concat(subFormName, "FatherName")).Count > 0 Then
                sprIncomeDetails_Sheet1.Cells(i, 2).Text = xmlDoc.GetElementsByTagName(String.Concat(subFormName, "FatherName")).Item(0).InnerText
            End If
            ' Column 3 gets the last of DOB, DOI and DateOFFormOrIncorp found, written as
            ' dd/MM/yyyy.
            If xmlDoc.GetElementsByTagName(String.Concat(subFormName, "DOB")).Count > 0 Then
                sprIncomeDetails_Sheet1.Cells(i, 3).Text = CDate(xmlDoc.GetElementsByTagName(String.Concat(subFormName, "DOB")).Item(0).InnerText).ToString("dd/MM/yyyy")
            End If
            If xmlDoc.GetElementsByTagName(String.Concat(subFormName, "DOI")).Count > 0 Then
                sprIncomeDetails_Sheet1.Cells(i, 3).Text = CDate(xmlDoc.GetElementsByTagName(String.Concat(subFormName, "DOI")).Item(0).InnerText).ToString("dd/MM/yyyy")
            End If
            If xmlDoc.GetElementsByTagName(String.Concat(subFormName, "DateOFFormOrIncorp")).Count > 0 Then
                sprIncomeDetails_Sheet1.Cells(i, 3).Text = CDate(xmlDoc.GetElementsByTagName(String.Concat(subFormName, "DateOFFormOrIncorp")).Item(0).InnerText).ToString("dd/MM/yyyy")
            End If
            If xmlDoc.GetElementsByTagName(String.Concat(subFormName, "FormName")).Count > 0 Then
                sprIncomeDetails_Sheet1.Cells(i, 4).Text = xmlDoc.GetElementsByTagName(String.Concat(subFormName, "FormName")).Item(0).InnerText.ToString
            End If
            sprIncomeDetails_Sheet1.Cells(i, 5).Text = fi.FullName

            i = i + 1

        Next

    End Sub
End Class
