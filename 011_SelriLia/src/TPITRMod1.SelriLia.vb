Imports System.Xml
Imports CrystalDecisions.CrystalReports.Engine

' 011's own members of the shared module (the rest of TPITRMod1 is 001's, compiled into this project):
' the report every preview and print job fills, and the helpers the ITR forms call on it.
Partial Module TPITRMod1

    ' The fourth command-line argument: "IT" when the main program starts the return.
    Public software As String

    ' The Crystal report that the Preview/Print jobs fill and frmPrint prints.
    Public ReportToPreview As ReportClass

    ' Columns of the "income chargeable at special rates" grid (sprIncChargebleIT3).
    Public Enum enumScheduleIT3
        Description = 0
        Rate = 1
        AmountOn = 2
        Tax = 3
    End Enum

    'Set the text object to a given string
    Public Sub SetCrText(ByRef crReport As ReportDocument, ByVal strTextObjectName As String, ByVal strTextToSet As String)
        Dim crtRepObj As TextObject
        crtRepObj = crReport.ReportDefinition.ReportObjects(strTextObjectName)
        crtRepObj.Text = strTextToSet
    End Sub

    ' Writes a value one character to a box: text objects strPrefix & intStart, strPrefix & intStart + 1, ...
    ' intBoxes boxes are set; those past the end of the value are cleared.
    Public Sub putValues(ByRef crReport As ReportDocument, ByVal strValue As String, ByVal intBoxes As Integer, ByVal strPrefix As String, ByVal intStart As Integer)
        Dim strText As String = strValue & ""
        For i As Integer = 0 To intBoxes - 1
            If i < strText.Length Then
                SetCrText(crReport, strPrefix & (intStart + i).ToString, strText.Substring(i, 1))
            Else
                SetCrText(crReport, strPrefix & (intStart + i).ToString, "")
            End If
        Next
    End Sub

    ' The forms of this part hand over only the file (the return type is not used in completing it).
    Public Sub ConvertXmlToString(ByVal strFilePath As String)
        ConvertXmlToString(strFilePath, 0)
    End Sub

    ' Validates a return file against the department's schema of the year, ITR-n_yyyy_Main.xsd beside the exe
    ' (the name frmValidator uses). With no file given, the XML validator program is started with the schema's
    ' name (as XMLValidation.ITRSelection does), and the user picks the return there.
    Public Sub SchemaValidation(ByVal strITR As String, ByVal strFilePath As String)
        Dim strSchema As String = "ITR-" & strITR & "_" & Microsoft.VisualBasic.Left(strAY, 4) & "_Main.xsd"
        If strFilePath = "" Then
            ' The path is joined with the system's separator: the validator finds its .exe.config (binding
            ' redirects) only under its own true path.
            Process.Start(IO.Path.Combine(Application.StartupPath, "GalreRen XML Validator.exe"), strSchema)
            Exit Sub
        End If
        Dim objValidation As New XMLValidation
        objValidation.SchemaValidation(strFilePath, Application.StartupPath & "\" & strSchema)
    End Sub

    ' Makes column 3 of the 80D row a list of the 80D user types.
    Public Sub Set80DCellTypeText(ByVal intRow As Integer, ByVal sprSheet As FarPoint.Win.Spread.SheetView)
        Set80ComboCellTypeText("80D", intRow, sprSheet)
    End Sub

    ' Fills one schedule of the Word return (PopulateWord* of the ITR forms): each "[Schedule:Control]" in
    ' the document takes the text of that control of the form, and "[Schedule:Grid:row:column]" the text
    ' of that grid cell.
    Public Sub PopulateWordSchedule(ByVal docITR As Microsoft.Office.Interop.Word.Document, ByVal frmITR As Form, ByVal strSchedule As String)
        Dim oFind As Microsoft.Office.Interop.Word.Find = docITR.ActiveWindow.Selection.Find
        For Each ctl As Control In AllControls(frmITR)
            If TypeOf ctl Is FarPoint.Win.Spread.FpSpread Then
                Dim sprSheet As FarPoint.Win.Spread.SheetView = CType(ctl, FarPoint.Win.Spread.FpSpread).ActiveSheet
                If sprSheet Is Nothing Then Continue For
                If Not oFind.Execute(FindText:="[" & strSchedule & ":" & ctl.Name & ":") Then Continue For
                For intRow As Integer = 0 To sprSheet.RowCount - 1
                    For intCol As Integer = 0 To sprSheet.ColumnCount - 1
                        oFind.Execute(FindText:="[" & strSchedule & ":" & ctl.Name & ":" & intRow & ":" & intCol & "]", ReplaceWith:=sprSheet.Cells(intRow, intCol).Text, Replace:=Microsoft.Office.Interop.Word.WdReplace.wdReplaceAll)
                    Next
                Next
            ElseIf TypeOf ctl Is TextBoxBase Or TypeOf ctl Is ComboBox Or TypeOf ctl Is CheckBox Or TypeOf ctl Is RadioButton Then
                Dim strText As String = ctl.Text
                If TypeOf ctl Is CheckBox Then strText = IIf(CType(ctl, CheckBox).Checked, "Yes", "No")
                If TypeOf ctl Is RadioButton Then strText = IIf(CType(ctl, RadioButton).Checked, "Yes", "No")
                oFind.Execute(FindText:="[" & strSchedule & ":" & ctl.Name & "]", ReplaceWith:=strText, Replace:=Microsoft.Office.Interop.Word.WdReplace.wdReplaceAll)
            End If
        Next
    End Sub

    ' Fills a Word document of its own (the acknowledgement): a copy of the template Report\strTemplate.docx
    ' under ITRWord, named by the PAN, with the "[Schedule:Control]" fields of the form; then opens it.
    Public Sub PopulateWordDocument(ByVal frmITR As Form, ByVal strPAN As String, ByVal strTemplate As String)
        Dim strWordPath As String = Application.StartupPath & "\ITRWord\" & strPAN & "_" & strTemplate & ".docx"
        If Not FileIO.FileSystem.DirectoryExists(Application.StartupPath & "\ITRWord") Then FileIO.FileSystem.CreateDirectory(Application.StartupPath & "\ITRWord")
        If FileIO.FileSystem.FileExists(strWordPath) Then FileIO.FileSystem.DeleteFile(strWordPath)
        FileIO.FileSystem.CopyFile(Application.StartupPath & "\Report\" & strTemplate & ".docx", strWordPath)
        Dim wordApp As New Microsoft.Office.Interop.Word.Application
        Dim docWord As Microsoft.Office.Interop.Word.Document = wordApp.Documents.Open(FileName:=strWordPath, ReadOnly:=False, Visible:=True)
        PopulateWordSchedule(docWord, frmITR, strTemplate)
        docWord.Save()
        wordApp.Visible = True
    End Sub

    Private Function AllControls(ByVal ctlParent As Control) As List(Of Control)
        Dim lstControls As New List(Of Control)
        For Each ctl As Control In ctlParent.Controls
            lstControls.Add(ctl)
            lstControls.AddRange(AllControls(ctl))
        Next
        Return lstControls
    End Function


End Module
