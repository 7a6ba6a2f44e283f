' Provides shared helpers for the tax-return forms. It validates a PAN string and writes R1C1
' formulas into whichever spread control is passed, with each control name selecting a fixed row
' and column layout. It converts unit names to numeric codes and back, and labels loss rows with
' earlier assessment years taken from the module-level strAY. It fills the portal login page
' through Internet Explorer automation or Selenium Chrome, prints the active sheet with preview,
' and shows message boxes titled with the product name.
Imports System.Data.OleDb
Imports System.IO

Partial Module TPITRMod1
    ''' <summary>
    ''' An empty string counts as valid, and any other length than 10 fails. After that, the first
    ''' five characters must contain no digit, characters 6 to 9 must be numeric and the tenth must
    ''' not be. For example "ABCDE1234F" passes, while "ABCD51234F" fails in the loop.
    ''' </summary>
    Public Function ValidatePAN(ByVal strPan As String) As Boolean
        Dim bln As Boolean = False
        If strPan = "" Then
            bln = True
            Return bln
        End If
        If Len(strPan) <> 10 Then
            bln = False
            Return bln
        End If
        ' bln is still False here, so finding a digit in the first five characters returns False.
        For i As Integer = 1 To Left(strPan, 5).Length
            If IsNumeric(Mid(Left(strPan, 5), i, 1)) = True Then
                Return bln
            End If
        Next
        If IsNumeric(Mid(strPan, 6, 4)) = True And IsNumeric(Right(strPan, 1)) = False Then
            bln = True
        End If
        Return bln
    End Function
    Public Sub ApplyFormulae(ByRef SpreadToApplyFormulae As FarPoint.Win.Spread.FpSpread)
        Dim ActiveSheet As New FarPoint.Win.Spread.SheetView
        ActiveSheet = SpreadToApplyFormulae.ActiveSheet
        ' Every formula below uses relative R1C1 offsets, so this style has to be set before any
        ' of them is assigned.
        ActiveSheet.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        With SpreadToApplyFormulae
            Select Case .Name
                Case "sprCGSetOffLOsses"
                    For index As Integer = 0 To ActiveSheet.NonEmptyRowCount - 1
                        ' Each non-empty row except 0, 6 and 7 gets column 8 equal to column 2
                        ' minus columns 3 through 7, floored at zero.
                        If (index <> 0 AndAlso index <> 6 AndAlso index <> 7) = True Then
                            With ActiveSheet.Cells(index, 8)
                                .Formula = ""
                                .Formula = "if((RC[-6]-RC[-5]-RC[-4]-RC[-3]-RC[-2]-RC[-1])<0,0,(RC[-6]-RC[-5]-RC[-4]-RC[-3]-RC[-2]-RC[-1]))"
                            End With
                        Else
                            With ActiveSheet.Cells(index, 8)
                                .Formula = ""
                            End With

                        End If
                    Next index
                    For index As Integer = 0 To ActiveSheet.NonEmptyColumnCount - 1
                        ' In columns 0 to 2 and 8, row 6 sums rows 1 to 5, and row 7 is row 0
                        ' minus row 6, floored at zero. Rows 6 and 7 in the other columns are left
                        ' with no formula.
                        If ((index >= 0 AndAlso index <= 2) OrElse index = 8) = True Then
                            With ActiveSheet
                                .Cells(6, index).Formula = ""
                                .Cells(7, index).Formula = ""
                                .Cells(6, index).Formula = "SUM(R[-5]C:R[-1]C)"
                                .Cells(7, index).Formula = "if((R[-7]C-R[-1]C)<0,0,(R[-7]C-R[-1]C))"
                            End With

                        Else
                            With ActiveSheet
                                .Cells(6, index).Formula = ""
                                .Cells(7, index).Formula = ""
                            End With

                        End If
                    Next index
                    Exit Select
                Case "sprSalary"
                    For index As Integer = 0 To ActiveSheet.NonEmptyRowCount - 1
                        With ActiveSheet
                            ' The last non-empty column gets the formula both at column level and
                            ' per cell. With 11 non-empty columns the target is column 10, which
                            ' gives columns 1+6+7+8 minus column 9, floored at zero.
                            .Columns.Get(ActiveSheet.NonEmptyColumnCount - 1).Formula = ""
                            .Columns.Get(ActiveSheet.NonEmptyColumnCount - 1).Formula = "if((RC[-9]+RC[-4]+RC[-3]+RC[-2]-RC[-1])<0,0,RC[-9]+RC[-4]+RC[-3]+RC[-2]-RC[-1])"
                            .Cells(index, ActiveSheet.NonEmptyColumnCount - 1).Formula = ""
                            .Cells(index, ActiveSheet.NonEmptyColumnCount - 1).Formula = "if((RC[-9]+RC[-4]+RC[-3]+RC[-2]-RC[-1])<0,0,RC[-9]+RC[-4]+RC[-3]+RC[-2]-RC[-1])"
                        End With
                    Next index
                    Exit Select
                Case "sprHouseProperty"
                    ' Column 0 is skipped. Working down each column, row 12 = rows 10+11, row 13 =
                    ' row 9 - row 12, row 14 = round(row 5 * row 13), row 15 = round(30% of row
                    ' 14), row 17 = rows 15+16 and row 18 = row 14 - row 17. Row 16 keeps whatever
                    ' was entered.
                    For index As Integer = 1 To ActiveSheet.NonEmptyColumnCount - 1
                        With ActiveSheet
                            .Cells(12, index).Formula = ""
                            .Cells(13, index).Formula = ""
                            .Cells(14, index).Formula = ""

                            .Cells(15, index).Formula = ""
                            .Cells(17, index).Formula = ""
                            .Cells(18, index).Formula = ""

                            .Cells(12, index).Formula = "R[-2]C+R[-1]C"
                            .Cells(13, index).Formula = "R[-4]C-R[-1]C"
                            .Cells(14, index).Formula = "ROUND(R[-9]C*R[-1]C,0)"
                            .Cells(15, index).Formula = "ROUND(R[-1]C*(30/100),0)"
                            .Cells(17, index).Formula = "R[-2]C+R[-1]C"
                            .Cells(18, index).Formula = "R[-4]C-R[-1]C"

                        End With
                    Next index
                    Exit Select
                Case "sprCurrYearSetoff"
                    Dim strFormula As String = ""
                    ' This builds a chain that subtracts every middle column from column 1. With 6
                    ' non-empty columns it yields "RC[-4]-RC[-3]-RC[-2]-RC[-1]". The offsets land
                    ' on columns 1 to 4 when the target column ColumnCount-1 equals the non-empty
                    ' column count minus one.
                    For index As Integer = 1 To ActiveSheet.NonEmptyColumnCount - 2
                        strFormula += IIf((index = 1), "", "-") & "RC" & "[-" + (ActiveSheet.NonEmptyColumnCount - 1 - index).ToString + "]"
                    Next index
                    ' The loop starts at row 1, so Case 0 never matches. The last two rows of the
                    ' sheet are skipped because the next loop gives them total formulas.
                    For index As Integer = 1 To ActiveSheet.NonEmptyRowCount - 1

                        Select Case index
                            Case 0, ActiveSheet.RowCount - 1, ActiveSheet.RowCount - 2
                                Continue For
                        End Select
                        With ActiveSheet.Cells(index, ActiveSheet.ColumnCount - 1)
                            .Formula = ""
                            .Formula = "IF((" & strFormula & ")<0,0," & strFormula & ")"
                        End With
                    Next index
                    ' With 10 non-empty rows, row 8 sums rows 1 to 7 and row 9 is row 0 minus row
                    ' 8, floored at zero. strFormula is overwritten here, so the row formula above
                    ' has to be built first.
                    For index As Integer = 2 To ActiveSheet.NonEmptyColumnCount - 2
                        With ActiveSheet
                            .Cells(.NonEmptyRowCount - 2, index).Formula = ""
                            .Cells(.NonEmptyRowCount - 1, index).Formula = ""
                            .Cells(.NonEmptyRowCount - 2, index).Formula = "SUM(R[-" + (.NonEmptyRowCount - 3).ToString + "]" + "C:" + "R[-1]C)"
                            strFormula = "(R[-" + (.NonEmptyRowCount - 1).ToString + "]" + "C-" + "R[-1]C)"
                            .Cells(.NonEmptyRowCount - 1, index).Formula = "IF(" & strFormula & "<0,0," & strFormula & ")"
                        End With
                    Next index
                    Exit Select
                Case "sprBfCfLosses"
                    ' From column 2 onward, the row four from the bottom sums the eight rows above
                    ' it. The bottom row is that sum minus the row below it plus the row above
                    ' itself.
                    For index As Integer = 2 To ActiveSheet.NonEmptyColumnCount - 1
                        With ActiveSheet
                            .Cells(.RowCount - 4, index).Formula = ""
                            .Cells(.RowCount - 1, index).Formula = ""
                            .Cells(.RowCount - 4, index).Formula = "SUM(R[-8]" + "C:" + "R[-1]C)"
                            .Cells(.RowCount - 1, index).Formula = "R[-3]C" + "-" + "R[-2]C+R[-1]C"
                        End With
                    Next index
                    Exit Select
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Works in both directions: a unit name gives its code and a code gives its name. "Residual"
    ''' and "Other" both give "999", but "999" maps back only to "Residual". Either spelling of
    ''' Numbers(1000s) gives "113", which maps back to the lowercase form. Any unmatched value
    ''' returns an empty string.
    ''' </summary>
    Public Function GetSetCode(ByVal Code As Object) As String
        Dim strCode As String = ""
        Select Case Code
            Case "Gms"
                strCode = "101"
            Case "Kilograms"
                strCode = "102"
            Case "Liter"
                strCode = "103"
            Case "Kiloliter"
                strCode = "104"
            Case "Meter"
                strCode = "105"
            Case "Kilometer"
                strCode = "106"
            Case "Numbers"
                strCode = "107"
            Case "Quintal"
                strCode = "108"
            Case "Ton"
                strCode = "109"
            Case "Pound"
                strCode = "110"
            Case "Milligrams"
                strCode = "111"
            Case "Carat"
                strCode = "112"
            Case "Numbers(1000s)", "Numbers(1000S)"
                strCode = "113"
            Case "Kwatt"
                strCode = "114"
            Case "Mwatt"
                strCode = "115"
            Case "Inch"
                strCode = "116"
            Case "Feet"
                strCode = "117"
            Case "Sqft"
                strCode = "118"
            Case "Acre"
                strCode = "119"
            Case "Cubicft"
                strCode = "120"
            Case "Sqmeter"
                strCode = "121"
            Case "Cubicmeter"
                strCode = "122"
            Case "Residual"
                strCode = "999"
            Case "Other"
                strCode = "999"
            Case "101"
                strCode = "Gms"
            Case "102"
                strCode = "Kilograms"
            Case "103"
                strCode = "Liter"
            Case "104"
                strCode = "Kiloliter"
            Case "105"
                strCode = "Meter"
            Case "106"
                strCode = "Kilometer"
            Case "107"
                strCode = "Numbers"
            Case "108"
                strCode = "Quintal"
            Case "109"
                strCode = "Ton"
            Case "110"
                strCode = "Pound"
            Case "111"
                strCode = "Milligrams"
            Case "112"
                strCode = "Carat"
            Case "113"
                strCode = "Numbers(1000s)"
            Case "114"
                strCode = "Kwatt"
            Case "115"
                strCode = "Mwatt"
            Case "116"
                strCode = "Inch"
            Case "117"
                strCode = "Feet"
            Case "118"
                strCode = "Sqft"
            Case "119"
                strCode = "Acre"
            Case "120"
                strCode = "Cubicft"
            Case "121"
                strCode = "Sqmeter"
            Case "122"
                strCode = "Cubicmeter"
            Case "999"
                strCode = "Residual"
        End Select
        Return strCode
    End Function
    Public Sub PopulateAYInBFLosses(ByRef Spread As FarPoint.Win.Spread.SheetView)
        ' The year before the first number in strAY becomes the first label year. If strAY starts
        ' with "2020", rows 7 down to 0 get " 2019-20", " 2018-19" and so on to " 2012-13". Str
        ' adds a leading space to non-negative numbers, so every label starts with a space.
        Dim _pyYear As Integer = CInt(Val(strAY.Split("-").ElementAt(0)) - 1), _AssYear As Integer = _pyYear + 1
        For index As Integer = 7 To 0 Step -1
            Spread.Cells(index, 0).Text = Str(_pyYear) & "-" & Right(Str(_AssYear), 2)
            _pyYear -= 1 : _AssYear -= 1
        Next index
        Spread.Cells(10, 0).Text = strAY.ToString + " Current Year"
    End Sub
    ''' <summary>
    ''' Same labelling with nine earlier years in rows 8 to 0 and the current-year label in row 11.
    ''' </summary>
    Public Sub PopulateAYInBFLosses19(ByRef Spread As FarPoint.Win.Spread.SheetView)
        Dim _pyYear As Integer = CInt(Val(strAY.Split("-").ElementAt(0)) - 1), _AssYear As Integer = _pyYear + 1
        For index As Integer = 8 To 0 Step -1
            Spread.Cells(index, 0).Text = Str(_pyYear) & "-" & Right(Str(_AssYear), 2)
            _pyYear -= 1 : _AssYear -= 1
        Next index
        Spread.Cells(11, 0).Text = strAY.ToString + " Current Year"
    End Sub
    ''' <summary>
    ''' Same labelling with ten earlier years in rows 9 to 0 and the current-year label in row 12.
    ''' </summary>
    Public Sub PopulateAYInBFLosses20(ByRef Spread As FarPoint.Win.Spread.SheetView)
        Dim _pyYear As Integer = CInt(Val(strAY.Split("-").ElementAt(0)) - 1), _AssYear As Integer = _pyYear + 1
        For index As Integer = 9 To 0 Step -1
            Spread.Cells(index, 0).Text = Str(_pyYear) & "-" & Right(Str(_AssYear), 2)
            _pyYear -= 1 : _AssYear -= 1
        Next index
        Spread.Cells(12, 0).Text = strAY.ToString + " Current Year"
    End Sub
    Public Sub DITLogin(ByVal strLoginID As String, ByVal strLoginPass As String, ByVal strDOB As String)
        ' Any failing statement, such as a missing page element, is skipped and the next one runs,
        ' so the sub never raises an error to the caller.
        On Error Resume Next
        Dim wb As Object = Nothing
        ' The browser is late-bound through COM, and the Medium variant is used whenever the
        ' SysWOW64 folder exists.
        If Directory.Exists("C:\Windows\SysWOW64") Then
            wb = New SHDocVw.InternetExplorerMedium
        Else
            wb = New SHDocVw.InternetExplorer
        End If
        wb.Visible = True
        wb.Left = 0
        wb.Top = 0
        wb.Width = My.Computer.Screen.WorkingArea.Width
        wb.Height = My.Computer.Screen.WorkingArea.Height
        wb.AddressBar = True
        wb.Navigate("https://portal.incometaxindiaefiling.gov.in/e-Filing/UserLogin/LoginHome.html")
        ' ReadyState 4 means the page has finished loading. DoEvents keeps the application's
        ' window responsive while it waits.
        While wb.ReadyState <> 4
            Application.DoEvents()
        End While
        Dim html_document As mshtml.HTMLDocument
        html_document = New mshtml.HTMLDocument
        html_document = wb.Document
        Dim elems As mshtml.IHTMLElementCollection
        elems = CType(html_document, mshtml.DispHTMLDocument).getElementsByTagName("button")
        For Each tag As mshtml.IHTMLElement In elems
            ' Only the first button whose visible text matches exactly is clicked.
            If tag.innerText = "Continue to Homepage" Then
                tag.click()
                Exit For
            End If
        Next
        While wb.ReadyState <> 4
            Application.DoEvents()
        End While
        html_document = wb.Document
        elems = CType(html_document, mshtml.DispHTMLDocument).getElementsByTagName("input")
        For Each tag As mshtml.IHTMLElement In elems
            ' The match includes the two leading and two trailing spaces, so the value has to be
            ' identical to be clicked.
            If tag.getAttribute("value", 0) = "  e-Filing Lite  " Then tag.click()
        Next
        ' Waiting for Busy to clear and then for ReadyState 4 lets the navigation started by the
        ' click finish before the login fields are looked up.
        While wb.Busy = True
            Application.DoEvents()
        End While
        While wb.ReadyState <> 4
            Application.DoEvents()
        End While
        ' The user name and password are written into the fields with these ids, and the window is
        ' then left open for the user to finish logging in.
        wb.Document.GetElementById("LoginPan_userName").InnerText = strLoginID
        wb.Document.GetElementById("LoginPan_password").InnerText = strLoginPass
        wb.bringtofront()
    End Sub
    Public Sub ChromeLogin(ByVal strLoginID As String, ByVal strLoginPass As String, ByVal strDOB As String)
        ' Hiding the command prompt window stops the driver's console from appearing beside the
        ' browser.
        Dim cds As OpenQA.Selenium.Chrome.ChromeDriverService = OpenQA.Selenium.Chrome.ChromeDriverService.CreateDefaultService()
        Dim myDriver As OpenQA.Selenium.Chrome.ChromeDriver = Nothing
        Dim cho As New OpenQA.Selenium.Chrome.ChromeOptions
        cho.AddExcludedArgument("ignore-certifcate-errors")
        cho.AddArgument("test-type")
        cds.HideCommandPromptWindow = True
        myDriver = New OpenQA.Selenium.Chrome.ChromeDriver(cds, cho)

        myDriver.Navigate.GoToUrl("https://incometaxindiaefiling.gov.in/e-Filing/UserLogin/LoginHome.html")

        ' Selenium's FindElement throws if no element has the id, so a changed page layout ends
        ' the sub at that point. The browser stays open with whatever fields were already filled.
        Dim findUname As OpenQA.Selenium.IWebElement = myDriver.FindElement(OpenQA.Selenium.By.Id("Login_userName"))
        findUname.SendKeys(strLoginID)
        Dim findPwd As OpenQA.Selenium.IWebElement = myDriver.FindElement(OpenQA.Selenium.By.Id("Login_password"))
        findPwd.SendKeys(strLoginPass)

        Dim findDOB As OpenQA.Selenium.IWebElement = myDriver.FindElement(OpenQA.Selenium.By.Id("dateField"))
        findDOB.SendKeys(strDOB)


    End Sub
    Public Sub PrintSpreadSheet(ByVal sprActiveCintrol As Control, ByVal strSheetHeader As String, ByVal strSheetFooter As String)
        ' DirectCast throws if the control is not a spread control.
        Dim sprActive As FarPoint.Win.Spread.FpSpread = DirectCast(sprActiveCintrol, FarPoint.Win.Spread.FpSpread)
        Dim shtActive As New FarPoint.Win.Spread.SheetView
        shtActive = sprActive.ActiveSheet
        ' Hiding the row header changes the active sheet object itself, so the headers stay hidden
        ' on screen after printing.
        shtActive.RowHeaderColumnCount = 0
        ' The computation report gets a left margin of 150 and every other sheet gets 50.
        If sprActiveCintrol.Name = "sprComputationReport" Then
            shtActive.PrintInfo.Margin.Left = 150
        Else
            shtActive.PrintInfo.Margin.Left = 50
        End If

        shtActive.PrintInfo.Margin.Top = 60
        shtActive.PrintInfo.Header = strSheetHeader
        shtActive.PrintInfo.Footer = strSheetFooter
        shtActive.PrintInfo.Preview = True
        shtActive.PrintInfo.ShowPrintDialog = True
        shtActive.PrintInfo.ShowShadows = False
        shtActive.PrintInfo.ShowGrid = True
        shtActive.PrintInfo.ShowColor = False
        shtActive.PrintInfo.JobName = "GalreRen IT"
        ' Only the active sheet is printed, after a preview and the print dialog, without shadows
        ' or colour but with grid lines.
        sprActive.PrintSheet(sprActive.ActiveSheetIndex)
    End Sub
    Public Sub ShowMessage(ByVal strMessage As String)
        ' The caption is always the application's product name.
        MessageBox.Show(strMessage, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
    Public Sub ShowErrorMessage(ByVal strMessage As String)
        ' An empty message is replaced by a fixed notice about the XML file not being saved, so
        ' callers can pass "" to get it.
        If strMessage = "" Then strMessage = "XML file Not Saved Properly. Please check Data again or Contact to GalreRen Support 0000-0000000."
        MessageBox.Show(strMessage, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub
End Module
