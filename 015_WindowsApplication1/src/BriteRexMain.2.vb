''' <summary>
''' Settings and working values of the program that the newer screens (015) read and write through
''' BriteRexMain and that 016's BriteRexMain does not hold. Option values (dtOption KeyValue) are
''' kept as the strings "True"/"False", as the screens compare them; the rest start empty or zero
''' and are set by the screens and the tax engine before they are read.
''' </summary>
Partial Module BriteRexMain

    ' The assessment years that the tax engine and the statement of income compare strAY with.
    Public strAY2017_18 As String = "2017-18"
    Public strAY2018_19 As String = "2018-19"
    Public strAY2019_20 As String = "2019-20"
    Public strAY2021_22 As String = "2021-22"
    Public strAY2022_23 As String = "2022-23"
    Public strAY2023_24 As String = "2023-24"
    Public strAY2024_25 As String = "2024-25"
    Public strAY2025_26 As String = "2025-26"
    Public strAY2026_27 As String = "2026-27"

    ' Surcharge of the last computation, as the statement of income shows it.
    Public strSCRate As String = ""
    Public strSurchargesCalculation As String = ""
    Public dblTempTotalSurCharge As Double
    Public blnMarginalReliefOnSurcharge As Boolean
    Public blnSlabRateCalculation As Boolean
    Public blnDoNotCalSCandCessOnDTAAIncome As Boolean
    Public blnRebateApplicable As Boolean
    Public blnTaxonAgriIncome As Boolean
    Public blnIndextCostImprovement As Boolean
    Public blnIsHRAClaim As Boolean

    ' Business figures that the Word statement of income carries from one table to the next.
    Public dbltxtSpecifiedProfit As Double
    Public dbltxtSpeculationProfit As Double
    Public dbltxtBussIncome As Double
    Public dblMultiBusinessFirmIncomeForWordSOI As Double

    ' Basic exemption limit of the last slab computation (Module1 sets it).
    Public dblBasicExemptionLimit As Double

    ' Options read from dtOption (frmOptions), "True" or "False".
    Public strReCal234C As String = "False"
    Public strReport234C As String = "False"
    Public str234Cfor89Relief As String = "False"
    Public strRebate87AOnNormalIncome As String = "False"
    Public strAOPSC As String = "False"
    Public strFixedLoginIssue As String = "False"
    Public strOpenSOIWordPDF As String = "False"
    Public blnExpSOIMsg As String = "False"
    Public DoNotShowExportMsg As String = "False"

    ' Statement of income export and preview.
    Public blnOpenSOIWord As Boolean
    Public blnOpenSOIPDF As Boolean
    Public blnBulkExportForAll As Boolean
    Public notShowBulkExport As Boolean
    Public strSOIBulkExportPath As String = ""

    ' State of the hub and the other screens.
    Public blnErrorFound As Boolean
    Public blnmnuUnhideAssessee As Boolean
    Public blnISTDSCF As Boolean
    Public blnCreateIndex As Boolean
    Public blnCloudDBServer As Boolean
    Public blnSaveFileinDB As Boolean
    Public blnshowAuditorDetails As Boolean

    ' Days since the free version was registered (frmAssesseeIndex sets it from the licence data).
    Public FreeUserNoOfDaysAsOnCurrentDate As Long

    ' Update notice from the update service (clsAutoUpdate).
    Public PopupMsg As String = ""
    Public PopupLink As String = ""
    Public ScrollingMsg As String = ""
    Public blnUpdateSWManualy As Boolean

    Public Sub ShowWarningMessage(ByVal strMessage As String)
        MessageBox.Show(strMessage, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
    End Sub

    ''' <summary>Empties the text of every text box and combo box in the container and its children.</summary>
    Public Sub ClearControlText(ByVal ctlContainer As Control)
        For Each ctl As Control In ctlContainer.Controls
            If TypeOf ctl Is TextBoxBase OrElse TypeOf ctl Is ComboBox Then
                ctl.Text = ""
            ElseIf ctl.HasChildren Then
                ClearControlText(ctl)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Downloads strUrl into the file strFile (the acknowledgement and intimation downloads). Returns
    ''' False when the download fails; blnShowError shows the failure.
    ''' </summary>
    Public Function InternetGetFile(ByVal strUrl As String, ByVal strFile As String, ByVal blnShowError As Boolean) As Boolean
        Try
            Using objClient As New System.Net.WebClient()
                objClient.DownloadFile(strUrl, strFile)
            End Using
            Return True
        Catch ex As Exception
            If blnShowError Then ShowErrorMessage(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Turns the Word document strFileName & ".docx" (or ".doc") that a report wrote into
    ''' strFileName & ".pdf", through DocIO and DocToPDFConverter, and opens the PDF, as the
    ''' screens' own ConvertPDF copies do.
    ''' </summary>
    Public Sub ConvertPDF(ByVal strFileName As String)
        Dim strWord As String = strFileName & ".docx"
        If Not IO.File.Exists(strWord) Then strWord = strFileName & ".doc"
        If Not IO.File.Exists(strWord) Then Exit Sub
        Dim wordDocument As New Syncfusion.DocIO.DLS.WordDocument(strWord)
        Dim converter As New Syncfusion.DocToPDFConverter.DocToPDFConverter()
        Dim pdfDocument As Syncfusion.Pdf.PdfDocument = converter.ConvertToPDF(wordDocument)
        pdfDocument.Save(strFileName & ".pdf")
        pdfDocument.Close(True)
        wordDocument.Close()
        Process.Start(New ProcessStartInfo(strFileName & ".pdf"))
    End Sub

    ''' <summary>Writes an error and its stack trace to the error log (ClsError.LogError's file).</summary>
    Public Sub ErrorLog(ByVal strDescription As String, ByVal strStackTrace As String)
        Try
            FileOpen(1, System.Windows.Forms.Application.StartupPath & "\TPIT ErrorLog.txt", OpenMode.Append)
            WriteLine(1, Now, strDescription, strStackTrace)
            FileClose(1)
        Catch
        End Try
    End Sub

    ''' <summary>Writes a grid's sheets, with their headers, to strFileName & ".xls".</summary>
    Public Sub ExportheetToExcelwithMerge(ByVal sprSpread As FarPoint.Win.Spread.FpSpread, ByVal strFileName As String)
        sprSpread.SaveExcel(strFileName & ".xls", FarPoint.Win.Spread.Model.IncludeHeaders.BothCustomOnly)
    End Sub

    ''' <summary>
    ''' Joins the workbooks that ExportheetToExcelwithMerge wrote beside strTarget (one per name in
    ''' strParts, Excel XML) into the one workbook strTarget, a worksheet per part named after it,
    ''' and deletes the parts.
    ''' </summary>
    Public Sub mergexcelfile(ByVal strTarget As String, ByVal ParamArray strParts() As String)
        Dim ns As System.Xml.Linq.XNamespace = "urn:schemas-microsoft-com:office:spreadsheet"
        Dim strFolder As String = IO.Path.GetDirectoryName(strTarget)
        Dim xBook As System.Xml.Linq.XDocument = Nothing
        For Each strPart As String In strParts
            Dim strPartFile As String = IO.Path.Combine(strFolder, strPart & ".xls")
            If Not IO.File.Exists(strPartFile) Then Continue For
            Dim xPart As System.Xml.Linq.XDocument = System.Xml.Linq.XDocument.Load(strPartFile)
            Dim xSheets As New List(Of System.Xml.Linq.XElement)(xPart.Root.Elements(ns + "Worksheet"))
            For Each xSheet As System.Xml.Linq.XElement In xSheets
                xSheet.SetAttributeValue(ns + "Name", strPart)
                If xBook IsNot Nothing Then
                    xSheet.Remove()
                    xBook.Root.Add(xSheet)
                End If
            Next
            If xBook Is Nothing Then xBook = xPart
            IO.File.Delete(strPartFile)
        Next
        If xBook IsNot Nothing Then xBook.Save(strTarget)
    End Sub

End Module
