' Fills a Word template with the entries on this form, which appears to be a Form 29C report, and
' produces an output file from it; it also keeps the tax fields in step and fills the address
' pickers from a PIN code. Editing the adjusted total or picking a tax rate recomputes the minimum
' alternate tax, and that change in turn copies the value into the tax-payable field. PreviewData
' and PreviewDataPDF both load the same Report\Form29C template and write text at named bookmarks,
' and both convert the result to PDF. They differ in output: the first applies a shared bold
' 9-point Times New Roman format, prints "Nil" for zero amounts and saves both PDF and Word copies
' named by PAN and year, while the second formats ranges one at a time and writes one fixed
' 29C.pdf. The PIN box refreshes the locality, post office, district and state pickers, on Enter
' through clsPinMaster and on leaving the box through an SQLite address database.
Imports System.Data.OleDb
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO
Imports Syncfusion.DocToPDFConverter
Imports Syncfusion.Pdf
Imports Syncfusion.Pdf.Graphics

Partial Public Class frm29C
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Class-level counter that txtAssPIN_Leave uses as its For loop variable, so once that loop
    ''' ends it holds the number of rows read; as an Int16 it can count only up to 32767.
    ''' </summary>
    Dim i As Int16

    ''' <summary>
    ''' Recomputes the minimum alternate tax as the adjusted total times the rate percentage,
    ''' rounded up to the next whole number; cboTaxrate_SelectedIndexChanged also calls it with
    ''' Nothing arguments, which it never reads.
    ''' </summary>
    Private Sub txtAdjustedTotalInc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAdjustedTotalInc.TextChanged
        ' Val reads the leading number of the rate text, so a rate of 0, a blank box or text with
        ' no leading digits skips the update and leaves the previous tax figure in place.
        If Val(cboTaxrate.Text) > 0 Then
            ' Example: adjusted total 1000005 at rate 18.5 gives 1000005 * 18.5 / 100 =
            ' 185000.925, and Math.Ceiling turns that into 185001; any fraction rounds up, never
            ' down.
            txtMinAltrnteTax.Text = Math.Ceiling(CDbl(Val(txtAdjustedTotalInc.Text)) * Val(cboTaxrate.Text) / 100)
        End If

    End Sub

    ''' <summary>
    ''' Mirrors the minimum alternate tax into the tax-payable box, so the rate and income handlers
    ''' reach this field through the TextChanged chain; text with no leading number becomes 0.
    ''' </summary>
    Private Sub txtMinAltrnteTax_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMinAltrnteTax.TextChanged
        txtTaxPayable115jb.Text = CDbl(Val(txtMinAltrnteTax.Text))
    End Sub

    ''' <summary>
    ''' Builds the formatted report: every bookmark in the template gets a control's text in one
    ''' shared format, zero or blank amounts print as "Nil", the clause 12 grid is copied into a
    ''' table, and the result is saved as a PDF, opened, and saved again as a Word file.
    ''' </summary>
    Private Sub PreviewData()
        ' With On Error Resume Next, a failing statement (for example a bookmark the template
        ' lacks) is skipped and the rest still runs, so a partial document can still be saved.
        On Error Resume Next
        Dim Doc As WordDocument
        ' A PAN is required because it forms part of both output file names; without it the user
        ' only gets a message and nothing is generated.
        If txtPAN.Text = "" Then
            MsgBox("Enter PAN of the Assessee after that click here.")
        Else
            Dim tempPath = Application.StartupPath & "\Report\Form29C"
            ' The template is read from a fixed path under the application folder and parsed as
            ' Docx; each call starts from a fresh copy, so values never build up across runs.
            Doc = New WordDocument(Application.StartupPath & "\Report\Form29C", FormatType.Docx)
            Dim bookmark As New BookmarksNavigator(Doc)


            ' One format object is shared by every inserted range, so changing its font, size or
            ' weight here changes the whole report at once.
            Dim FrstParaGraph As New WCharacterFormat(Doc)
            FrstParaGraph.Bold = True
            FrstParaGraph.FontSize = 9
            FrstParaGraph.FontName = "Times New Roman"


            ' Each MoveToBookmark places the cursor and the following InsertText writes the
            ' control's text there, so each value appears only where the template holds a bookmark
            ' of that exact name.
            bookmark.MoveToBookmark("Title")
            bookmark.InsertText(cboTitle.Text).ApplyCharacterFormat(FrstParaGraph)
            bookmark.MoveToBookmark("ConcernName")
            bookmark.InsertText(txtConcernName.Text).ApplyCharacterFormat(FrstParaGraph)
            bookmark.MoveToBookmark("PAN")
            bookmark.InsertText(txtPAN.Text).ApplyCharacterFormat(FrstParaGraph)

            bookmark.MoveToBookmark("AssFlat")
            bookmark.InsertText(txtAssFlat.Text).ApplyCharacterFormat(FrstParaGraph)
            bookmark.MoveToBookmark("AssPremises")
            bookmark.InsertText(txtAssPremises.Text).ApplyCharacterFormat(FrstParaGraph)
            bookmark.MoveToBookmark("AssRoadStreet")
            bookmark.InsertText(cboAssRoadStreet.Text).ApplyCharacterFormat(FrstParaGraph)
            bookmark.MoveToBookmark("txtAssAreaLocality")
            bookmark.InsertText(cboAssAreaLocality.Text).ApplyCharacterFormat(FrstParaGraph)
            bookmark.MoveToBookmark("AssTown")
            bookmark.InsertText(txtAssTown.Text).ApplyCharacterFormat(FrstParaGraph)
            bookmark.MoveToBookmark("AssState")
            bookmark.InsertText(cboAssState.Text).ApplyCharacterFormat(FrstParaGraph)
            bookmark.MoveToBookmark("AssCountry")
            bookmark.InsertText(cboAssCountry.Text).ApplyCharacterFormat(FrstParaGraph)
            bookmark.MoveToBookmark("AssPIN")
            bookmark.InsertText(txtAssPIN.Text).ApplyCharacterFormat(FrstParaGraph)
            bookmark.MoveToBookmark("EngBusiness2")
            bookmark.InsertText(cboEngBusiness1.Text).ApplyCharacterFormat(FrstParaGraph)
            bookmark.MoveToBookmark("EngBusiness1")
            bookmark.InsertText(cboEngBusiness2.Text).ApplyCharacterFormat(FrstParaGraph)
            bookmark.MoveToBookmark("ProfitBookingYear")
            bookmark.InsertText(cboProfitBookingYear.Text).ApplyCharacterFormat(FrstParaGraph)
            bookmark.MoveToBookmark("Point1")
            bookmark.InsertText(txtPoint1.Text).ApplyCharacterFormat(FrstParaGraph)
            bookmark.MoveToBookmark("AY")
            bookmark.InsertText(txtAY.Text).ApplyCharacterFormat(FrstParaGraph)
            bookmark.MoveToBookmark("TaxPayable115jb")
            bookmark.InsertText(txtTaxPayable115jb.Text).ApplyCharacterFormat(FrstParaGraph)
            bookmark.MoveToBookmark("Point2")
            bookmark.InsertText(txtPoint2.Text).ApplyCharacterFormat(FrstParaGraph)
            bookmark.MoveToBookmark("Point3")
            bookmark.InsertText(txtPoint3.Text).ApplyCharacterFormat(FrstParaGraph)
            bookmark.MoveToBookmark("Point4")
            bookmark.InsertText(txtPoint4.Text).ApplyCharacterFormat(FrstParaGraph)
            bookmark.MoveToBookmark("Reasons")
            bookmark.InsertText(txtReasons.Text).ApplyCharacterFormat(FrstParaGraph)
            bookmark.MoveToBookmark("CAName")
            bookmark.InsertText(CboCAName.Text).ApplyCharacterFormat(FrstParaGraph)
            bookmark.MoveToBookmark("CAFlat")
            bookmark.InsertText(txtCAFlat.Text).ApplyCharacterFormat(FrstParaGraph)
            bookmark.MoveToBookmark("CAPremises")
            bookmark.InsertText(txtCAPremises.Text).ApplyCharacterFormat(FrstParaGraph)
            bookmark.MoveToBookmark("CARoad")
            bookmark.InsertText(txtCARoad.Text).ApplyCharacterFormat(FrstParaGraph)
            bookmark.MoveToBookmark("CAArea")
            bookmark.InsertText(txtCAArea.Text).ApplyCharacterFormat(FrstParaGraph)
            bookmark.MoveToBookmark("CATown")
            bookmark.InsertText(txtCATown.Text).ApplyCharacterFormat(FrstParaGraph)
            bookmark.MoveToBookmark("CAState")
            bookmark.InsertText(cboCAState.Text).ApplyCharacterFormat(FrstParaGraph)
            bookmark.MoveToBookmark("CACountry")
            bookmark.InsertText(cboCACountry.Text).ApplyCharacterFormat(FrstParaGraph)
            bookmark.MoveToBookmark("CAPin")
            bookmark.InsertText(txtCAPin.Text).ApplyCharacterFormat(FrstParaGraph)
            bookmark.MoveToBookmark("membership")
            bookmark.InsertText(txtmembership.Text).ApplyCharacterFormat(FrstParaGraph)
            bookmark.MoveToBookmark("FirmRegNo")
            bookmark.InsertText(txtFirmRegNo.Text).ApplyCharacterFormat(FrstParaGraph)
            bookmark.MoveToBookmark("Place")
            bookmark.InsertText(txtPlace.Text).ApplyCharacterFormat(FrstParaGraph)
            bookmark.MoveToBookmark("UDIN")
            bookmark.InsertText(txtUdin3CB.Text).ApplyCharacterFormat(FrstParaGraph)

            ' The annexure repeats the assessee's name, address, PAN and assessment year under its
            ' own bookmarks, so these fields appear twice in the output.
            bookmark.MoveToBookmark("assesName")
            bookmark.InsertText(txtConcernName.Text).ApplyCharacterFormat(FrstParaGraph)
            bookmark.MoveToBookmark("C29AnnAddFlat")
            bookmark.InsertText(txtAssFlat.Text).ApplyCharacterFormat(FrstParaGraph)
            bookmark.MoveToBookmark("C29AnnAddNamePre")
            bookmark.InsertText(txtAssPremises.Text).ApplyCharacterFormat(FrstParaGraph)
            bookmark.MoveToBookmark("C29AnnAddRoad")
            bookmark.InsertText(cboAssRoadStreet.Text).ApplyCharacterFormat(FrstParaGraph)
            bookmark.MoveToBookmark("C29AnnAddArea")
            bookmark.InsertText(cboAssAreaLocality.Text).ApplyCharacterFormat(FrstParaGraph)
            bookmark.MoveToBookmark("C29AnnAddTown")
            bookmark.InsertText(txtAssTown.Text).ApplyCharacterFormat(FrstParaGraph)
            bookmark.MoveToBookmark("C29AnnAddState")
            bookmark.InsertText(cboAssState.Text).ApplyCharacterFormat(FrstParaGraph)
            bookmark.MoveToBookmark("C29AnnAddCountry")
            bookmark.InsertText(cboAssCountry.Text).ApplyCharacterFormat(FrstParaGraph)
            bookmark.MoveToBookmark("C29AnnAddPin")
            bookmark.InsertText(txtAssPIN.Text).ApplyCharacterFormat(FrstParaGraph)
            bookmark.MoveToBookmark("C29AnnAddPan")
            bookmark.InsertText(txtPAN.Text).ApplyCharacterFormat(FrstParaGraph)
            bookmark.MoveToBookmark("C29AnnAddAsseYe")
            bookmark.InsertText(txtAY.Text).ApplyCharacterFormat(FrstParaGraph)
            ' Only the exact text "0" or an empty box becomes "Nil"; a value such as "0.00" does
            ' not match and is printed unchanged.
            bookmark.MoveToBookmark("C29AnnAddXIIBA")
            If txtTotalIncOfAssessee.Text = "0" Or txtTotalIncOfAssessee.Text = "" Then
                bookmark.InsertText("Nil").ApplyCharacterFormat(FrstParaGraph)
            Else
                bookmark.InsertText(txtTotalIncOfAssessee.Text).ApplyCharacterFormat(FrstParaGraph)
            End If


            bookmark.MoveToBookmark("C29AnnAddIncoTax")
            If txtIncomeTaxPayable.Text = "0" Or txtIncomeTaxPayable.Text = "" Then
                bookmark.InsertText("Nil").ApplyCharacterFormat(FrstParaGraph)
            Else
                bookmark.InsertText(txtIncomeTaxPayable.Text).ApplyCharacterFormat(FrstParaGraph)
            End If


            ' Copies the clause 12 sheet into the third table of the first section, one table row
            ' per non-empty sheet row, leaving row 0 alone.
            If sprPartAClause12_Sheet1.NonEmptyRowCount > 0 Then
                Dim Table2 As IWTable = Doc.Sections(0).Tables(2)
                Dim row12 As Integer
                ' Sheet row n goes to table row n + 1, and a row is appended for every entry
                ' except the last, so the template table must already hold one data row; e.g. 3
                ' sheet rows add 2 rows and fill table rows 1 to 3.
                For row1 As Integer = 0 To sprPartAClause12_Sheet1.NonEmptyRowCount - 1
                    row12 = row1 + 1
                    If row1 < sprPartAClause12_Sheet1.NonEmptyRowCount - 1 Then
                        ' AddRow's arguments ask for the new row to take the existing row's format
                        ' and cells, so the added rows keep the table's layout.
                        Table2.AddRow(True, True)
                    End If
                    ' The first column gets a 1-based serial number rather than a sheet value, so
                    ' numbering stays continuous whatever the sheet holds.
                    Table2(row12, 0).AddParagraph().AppendText((row1 + 1).ToString()).ApplyCharacterFormat(FrstParaGraph)
                    Table2(row12, 1).AddParagraph().AppendText(sprPartAClause12_Sheet1.Cells(row1, 0).Text).ApplyCharacterFormat(FrstParaGraph)
                    ' The second sheet column is the amount, so its paragraph is right-aligned to
                    ' line up the figures; the description column keeps the default alignment.
                    Dim recordRange As WTextRange = Table2(row12, 2).AddParagraph().AppendText(sprPartAClause12_Sheet1.Cells(row1, 1).Text)
                    recordRange.ApplyCharacterFormat(FrstParaGraph)
                    recordRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right

                    row12 = row12 + 1
                Next
            End If
            ' The remaining annexure amounts follow the same rule: only "0" or blank prints "Nil",
            ' any other text is copied as typed.
            bookmark.MoveToBookmark("C29AnnAdd7AmountTo")
            If txtTotAmountClause.Text = "0" Or txtTotAmountClause.Text = "" Then
                bookmark.InsertText("Nil").ApplyCharacterFormat(FrstParaGraph)
            Else
                bookmark.InsertText(txtTotAmountClause.Text).ApplyCharacterFormat(FrstParaGraph)
            End If

            bookmark.MoveToBookmark("C29AnnAdd10AA")
            If txtDeducUs10aa.Text = "0" Or txtDeducUs10aa.Text = "" Then
                bookmark.InsertText("Nil").ApplyCharacterFormat(FrstParaGraph)
            Else
                bookmark.InsertText(txtDeducUs10aa.Text).ApplyCharacterFormat(FrstParaGraph)
            End If
            bookmark.MoveToBookmark("C29AnnAdd35AD")
            If txtDeducUs35ad.Text = "0" Or txtDeducUs35ad.Text = "" Then
                bookmark.InsertText("Nil").ApplyCharacterFormat(FrstParaGraph)
            Else
                bookmark.InsertText(txtDeducUs35ad.Text).ApplyCharacterFormat(FrstParaGraph)
            End If
            bookmark.MoveToBookmark("C29AnnAddAdjusTo")
            If txtAdjustedTotalInc.Text = "0" Or txtAdjustedTotalInc.Text = "" Then
                bookmark.InsertText("Nil").ApplyCharacterFormat(FrstParaGraph)
            Else
                bookmark.InsertText(txtAdjustedTotalInc.Text).ApplyCharacterFormat(FrstParaGraph)
            End If
            bookmark.MoveToBookmark("C29AnnAddAlterMini")
            If txtMinAltrnteTax.Text = "0" Or txtMinAltrnteTax.Text = "" Then
                bookmark.InsertText("Nil").ApplyCharacterFormat(FrstParaGraph)
            Else
                bookmark.InsertText(txtMinAltrnteTax.Text).ApplyCharacterFormat(FrstParaGraph)
            End If

            ' The filled Word document is converted to PDF in memory; only the PDF is saved and
            ' closed here, and the Word document stays open for the later save.
            Dim render As DocToPDFConverter = New DocToPDFConverter
            Dim pdf As PdfDocument = render.ConvertToPDF(Doc)
            'Save and close the PDF document.
            pdf.Save(Application.StartupPath + "\ITRWord\Form 29C-" + txtPAN.Text + " FY " + DorraRex.strFY.ToString + ".pdf")
            pdf.Close()
            'Open the saved document.
            System.Diagnostics.Process.Start(New System.Diagnostics.ProcessStartInfo(Application.StartupPath + "\ITRWord\Form 29C-" + txtPAN.Text + " FY " + DorraRex.strFY.ToString + ".pdf"))
            ' The Word copy is saved after the PDF is opened, under the same name with a .doc
            ' extension.
            Doc.Save(Application.StartupPath + "\ITRWord\Form 29C-" + txtPAN.Text + " FY " + DorraRex.strFY.ToString + ".doc")

        End If
    End Sub
    ''' <summary>
    ''' Pressing Enter in the PIN box clears the locality and road pickers and then passes the PIN
    ''' and the address controls to clsPinMaster.GetPinCodeDetails.
    ''' </summary>
    Private Sub txtAssPIN_KeyDown(sender As Object, e As KeyEventArgs) Handles txtAssPIN.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Both item lists and texts are cleared first, so entries from an earlier PIN are not
            ' left beside whatever the lookup adds.
            cboAssAreaLocality.Items.Clear()
            cboAssRoadStreet.Items.Clear()
            cboAssAreaLocality.Text = ""
            cboAssRoadStreet.Text = ""
            clsPinMaster.GetPinCodeDetails(txtAssPIN.Text, cboAssAreaLocality, cboAssRoadStreet, txtAssTown, cboAssState)
            ' After every Enter lookup the country is set to this fixed value, replacing whatever
            ' the user chose before.
            cboAssCountry.Text = "INDIA-91"
        End If
    End Sub

    ''' <summary>
    ''' A new tax rate has to recompute the tax, but the text of the adjusted total has not changed,
    ''' so the income handler is invoked directly to run the same calculation.
    ''' </summary>
    Private Sub cboTaxrate_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTaxrate.SelectedIndexChanged
        txtAdjustedTotalInc_TextChanged(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' On leaving the PIN box, the matching rows are read from the SQLite address database, their
    ''' codes are gathered into four DorraRex lists, and each list is turned by a DorraRex loader
    ''' into a DataTable that is bound to one address picker.
    ''' </summary>
    Private Sub txtAssPIN_Leave(sender As Object, e As EventArgs) Handles txtAssPIN.Leave
        ' The database is a file in the Report folder next to the executable; SQLite opens it
        ' through this connection string.
        Dim dbPathlc = Application.StartupPath & "\Report\address.db"
        Dim connectionStringlc = "Data Source=" & dbPathlc & ";Version=3;"

        Dim sql As String = ""
        ' The PIN is passed as the @pin_cd parameter instead of being joined into the SQL text, so
        ' any characters the user types stay data.
        sql = "select * from pin_cd_mstr where pin_cd = @pin_cd"
        Dim dtpo As New DataTable
        ' The four shared code lists are replaced before the query runs, so they hold only this
        ' PIN's codes, and they stay empty if the query fails or finds nothing.
        DorraRex.DistrictCodeList = New List(Of String)
        DorraRex.StateCodeList = New List(Of String)
        DorraRex.LocalityCodeList = New List(Of String)
        DorraRex.PostOfficeCodeList = New List(Of String)
        ' Any exception in the lookup or binding is caught and ignored, leaving the pickers as
        ' they stood at the point of failure with no message shown.
        Try
            Using connection = New System.Data.SQLite.SQLiteConnection(connectionStringlc)
                Using command = New System.Data.SQLite.SQLiteCommand(sql, connection)
                    command.Parameters.AddWithValue("@pin_cd", txtAssPIN.Text)
                    connection.Open()
                    Using dr = New System.Data.SQLite.SQLiteDataAdapter(command)
                        dr.Fill(dtpo)
                    End Using
                    ' With no matching rows, nothing is bound and the pickers keep their earlier
                    ' contents.
                    If dtpo.Rows.Count > 0 Then
                        Dim dr As DataRow
                        ' Each code is added only if it is not already in its list, so several
                        ' rows sharing a state or district give one entry each; e.g. three rows
                        ' with one state_cd leave StateCodeList with one item.
                        For i = 0 To dtpo.Rows.Count - 1
                            dr = dtpo.Rows(i)
                            If DorraRex.LocalityCodeList.Contains(dr("locality_cd").ToString()) = False Then
                                DorraRex.LocalityCodeList.Add(dr("locality_cd").ToString())
                            End If
                            If DorraRex.StateCodeList.Contains(dr("state_cd").ToString()) = False Then
                                DorraRex.StateCodeList.Add(dr("state_cd").ToString())
                            End If
                            If DorraRex.DistrictCodeList.Contains(dr("district_cd").ToString()) = False Then
                                DorraRex.DistrictCodeList.Add(dr("district_cd").ToString())
                            End If
                            If DorraRex.PostOfficeCodeList.Contains(dr("post_office_cd").ToString()) = False Then
                                DorraRex.PostOfficeCodeList.Add(dr("post_office_cd").ToString())
                            End If


                        Next
                        Dim dtloc As New DataTable
                        ' Each loader receives a code list and returns a DataTable; the combo
                        ' shows the name column and holds the code column as its value, so the
                        ' table must contain both named columns.
                        dtloc = DorraRex.loadlocality(DorraRex.LocalityCodeList)
                        cboAssAreaLocality.DataSource = dtloc
                        cboAssAreaLocality.DisplayMember = dtloc.Columns("locality_name").ColumnName
                        cboAssAreaLocality.ValueMember = dtloc.Columns("locality_cd").ColumnName
                        ' Setting SelectedIndex to -1 after binding leaves nothing preselected, so
                        ' the user must pick from the narrowed list.
                        cboAssAreaLocality.SelectedIndex = -1

                        dtloc = DorraRex.loadpostoffice(DorraRex.PostOfficeCodeList)
                        cboAssRoadStreet.DataSource = dtloc
                        cboAssRoadStreet.DisplayMember = dtloc.Columns("post_office_name").ColumnName
                        cboAssRoadStreet.ValueMember = dtloc.Columns("post_office_cd").ColumnName
                        cboAssRoadStreet.SelectedIndex = -1


                        dtloc = DorraRex.loaddistrict(DorraRex.DistrictCodeList)
                        ' txtAssTown is bound like the other pickers, with district descriptions
                        ' shown and district codes as its values.
                        txtAssTown.DataSource = dtloc
                        txtAssTown.DisplayMember = dtloc.Columns("district_desc").ColumnName
                        txtAssTown.ValueMember = dtloc.Columns("district_cd").ColumnName
                        txtAssTown.SelectedIndex = -1


                        dtloc = DorraRex.loadState(DorraRex.StateCodeList)
                        cboAssState.DataSource = dtloc
                        cboAssState.DisplayMember = dtloc.Columns("state_desc").ColumnName
                        cboAssState.ValueMember = dtloc.Columns("state_cd").ColumnName
                        cboAssState.SelectedIndex = -1

                    End If
                End Using
            End Using
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' A second report variant that uses the same template and bookmarks but formats each inserted
    ''' range by itself, prints amounts without the "Nil" substitution, and writes only a PDF.
    ''' </summary>
    Private Sub PreviewDataPDF()
        On Error Resume Next
        Dim Doc As WordDocument
        If txtPAN.Text = "" Then
            MsgBox("Enter PAN of the Assessee after that click here.")
        Else
            Dim tempPath = Application.StartupPath & "\Report\Form29C"
            Doc = New WordDocument(Application.StartupPath & "\Report\Form29C", FormatType.Docx)
            Dim bookmark As New BookmarksNavigator(Doc)

            ' Each range returned by InsertText gets bold and size set on its own format, so only
            ' the ranges assigned to recordRange are styled, and no font name is set for them.
            bookmark.MoveToBookmark("Title")
            Dim recordRange As WTextRange = bookmark.InsertText(cboTitle.Text)
            recordRange.CharacterFormat.Bold = True
            recordRange.CharacterFormat.FontSize = 9
            bookmark.MoveToBookmark("ConcernName")
            recordRange = bookmark.InsertText(txtConcernName.Text)
            recordRange.CharacterFormat.Bold = True
            recordRange.CharacterFormat.FontSize = 9
            bookmark.MoveToBookmark("PAN")
            recordRange = bookmark.InsertText(txtPAN.Text)
            recordRange.CharacterFormat.Bold = True
            recordRange.CharacterFormat.FontSize = 9

            bookmark.MoveToBookmark("AssFlat")
            recordRange = bookmark.InsertText(txtAssFlat.Text)
            recordRange.CharacterFormat.Bold = True
            recordRange.CharacterFormat.FontSize = 9
            bookmark.MoveToBookmark("AssPremises")
            recordRange = bookmark.InsertText(txtAssPremises.Text)
            recordRange.CharacterFormat.Bold = True
            recordRange.CharacterFormat.FontSize = 9
            bookmark.MoveToBookmark("AssRoadStreet")
            recordRange = bookmark.InsertText(cboAssRoadStreet.Text)
            recordRange.CharacterFormat.Bold = True
            recordRange.CharacterFormat.FontSize = 9
            bookmark.MoveToBookmark("txtAssAreaLocality")
            recordRange = bookmark.InsertText(cboAssAreaLocality.Text)
            recordRange.CharacterFormat.Bold = True
            recordRange.CharacterFormat.FontSize = 9
            bookmark.MoveToBookmark("AssTown")
            recordRange = bookmark.InsertText(txtAssTown.Text)
            recordRange.CharacterFormat.Bold = True
            recordRange.CharacterFormat.FontSize = 9
            bookmark.MoveToBookmark("AssState")
            recordRange = bookmark.InsertText(cboAssState.Text)
            recordRange.CharacterFormat.Bold = True
            recordRange.CharacterFormat.FontSize = 9
            bookmark.MoveToBookmark("AssCountry")
            recordRange = bookmark.InsertText(cboAssCountry.Text)
            recordRange.CharacterFormat.Bold = True
            recordRange.CharacterFormat.FontSize = 9
            bookmark.MoveToBookmark("AssPIN")
            recordRange = bookmark.InsertText(txtAssPIN.Text)
            recordRange.CharacterFormat.Bold = True
            recordRange.CharacterFormat.FontSize = 9
            bookmark.MoveToBookmark("EngBusiness2")
            recordRange = bookmark.InsertText(cboEngBusiness1.Text)
            recordRange.CharacterFormat.Bold = True
            recordRange.CharacterFormat.FontSize = 9
            bookmark.MoveToBookmark("EngBusiness1")
            recordRange = bookmark.InsertText(cboEngBusiness2.Text)
            recordRange.CharacterFormat.Bold = True
            recordRange.CharacterFormat.FontSize = 9
            bookmark.MoveToBookmark("ProfitBookingYear")
            recordRange = bookmark.InsertText(cboProfitBookingYear.Text)
            recordRange.CharacterFormat.Bold = True
            recordRange.CharacterFormat.FontSize = 9
            bookmark.MoveToBookmark("Point1")
            recordRange = bookmark.InsertText(txtPoint1.Text)
            recordRange.CharacterFormat.Bold = True
            bookmark.MoveToBookmark("AY")
            recordRange.CharacterFormat.FontSize = 9
            recordRange = bookmark.InsertText(txtAY.Text)
            recordRange.CharacterFormat.Bold = True
            bookmark.MoveToBookmark("TaxPayable115jb")
            recordRange = bookmark.InsertText(txtTaxPayable115jb.Text)
            recordRange.CharacterFormat.Bold = True
            bookmark.MoveToBookmark("Point2")
            recordRange = bookmark.InsertText(txtPoint2.Text)
            recordRange.CharacterFormat.Bold = True
            bookmark.MoveToBookmark("Point3")
            recordRange = bookmark.InsertText(txtPoint3.Text)
            recordRange.CharacterFormat.Bold = True
            bookmark.MoveToBookmark("Point4")
            recordRange = bookmark.InsertText(txtPoint4.Text)
            recordRange.CharacterFormat.Bold = True
            bookmark.MoveToBookmark("Reasons")
            recordRange = bookmark.InsertText(txtReasons.Text)
            recordRange.CharacterFormat.Bold = True
            ' The CA and annexure fields are inserted without setting any format here, so they
            ' take whatever formatting the template gives at each bookmark.
            bookmark.MoveToBookmark("CAName")
            bookmark.InsertText(CboCAName.Text)
            bookmark.MoveToBookmark("CAFlat")
            bookmark.InsertText(txtCAFlat.Text)
            bookmark.MoveToBookmark("CAPremises")
            bookmark.InsertText(txtCAPremises.Text)
            bookmark.MoveToBookmark("CARoad")
            bookmark.InsertText(txtCARoad.Text)
            bookmark.MoveToBookmark("CAArea")
            bookmark.InsertText(txtCAArea.Text)
            bookmark.MoveToBookmark("CATown")
            bookmark.InsertText(txtCATown.Text)
            bookmark.MoveToBookmark("CAState")
            bookmark.InsertText(cboCAState.Text)
            bookmark.MoveToBookmark("CACountry")
            bookmark.InsertText(cboCACountry.Text)
            bookmark.MoveToBookmark("CAPin")
            bookmark.InsertText(txtCAPin.Text)
            bookmark.MoveToBookmark("membership")
            bookmark.InsertText(txtmembership.Text)
            bookmark.MoveToBookmark("FirmRegNo")
            bookmark.InsertText(txtFirmRegNo.Text)
            bookmark.MoveToBookmark("Place")
            bookmark.InsertText(txtPlace.Text)
            bookmark.MoveToBookmark("UDIN")
            bookmark.InsertText(txtUdin3CB.Text)

            bookmark.MoveToBookmark("assesName")
            bookmark.InsertText(txtConcernName.Text)
            bookmark.MoveToBookmark("C29AnnAddFlat")
            bookmark.InsertText(txtAssFlat.Text)
            bookmark.MoveToBookmark("C29AnnAddNamePre")
            bookmark.InsertText(txtAssPremises.Text)
            bookmark.MoveToBookmark("C29AnnAddRoad")
            bookmark.InsertText(cboAssRoadStreet.Text)
            bookmark.MoveToBookmark("C29AnnAddArea")
            bookmark.InsertText(cboAssAreaLocality.Text)
            bookmark.MoveToBookmark("C29AnnAddTown")
            bookmark.InsertText(txtAssTown.Text)
            bookmark.MoveToBookmark("C29AnnAddState")
            bookmark.InsertText(cboAssState.Text)
            bookmark.MoveToBookmark("C29AnnAddCountry")
            bookmark.InsertText(cboAssCountry.Text)
            bookmark.MoveToBookmark("C29AnnAddPin")
            bookmark.InsertText(txtAssPIN.Text)
            bookmark.MoveToBookmark("C29AnnAddPan")
            bookmark.InsertText(txtPAN.Text)
            bookmark.MoveToBookmark("C29AnnAddAsseYe")
            bookmark.InsertText(txtAY.Text)
            bookmark.MoveToBookmark("C29AnnAddXIIBA")
            ' Amounts are inserted exactly as typed, so a blank box leaves its bookmark empty and
            ' zero prints as "0".
            bookmark.InsertText(txtTotalIncOfAssessee.Text)

            bookmark.MoveToBookmark("C29AnnAddIncoTax")
            bookmark.InsertText(txtIncomeTaxPayable.Text)


            ' Fills the same clause 12 table with the same row mapping as PreviewData; each of the
            ' three cells gets bold 9-point Times New Roman, and the amount column keeps the
            ' default alignment.
            If sprPartAClause12_Sheet1.NonEmptyRowCount > 0 Then
                Dim Table2 As IWTable = Doc.Sections(0).Tables(2)
                Dim row12 As Integer
                For row1 As Integer = 0 To sprPartAClause12_Sheet1.NonEmptyRowCount - 1
                    row12 = row1 + 1
                    If row1 < sprPartAClause12_Sheet1.NonEmptyRowCount - 1 Then
                        Table2.AddRow(True, True)
                    End If
                    Dim recordRange1 As WTextRange = Table2(row12, 0).AddParagraph().AppendText((row1 + 1).ToString())
                    recordRange1.CharacterFormat.FontName = "Times New Roman"
                    recordRange1.CharacterFormat.FontSize = 9
                    recordRange1.CharacterFormat.Bold = True
                    Dim recordRange2 As WTextRange = Table2(row12, 1).AddParagraph().AppendText(sprPartAClause12_Sheet1.Cells(row1, 0).Text)
                    recordRange2.CharacterFormat.FontName = "Times New Roman"
                    recordRange2.CharacterFormat.FontSize = 9
                    recordRange2.CharacterFormat.Bold = True

                    Dim recordRange3 As WTextRange = Table2(row12, 2).AddParagraph().AppendText(sprPartAClause12_Sheet1.Cells(row1, 1).Text)
                    recordRange3.CharacterFormat.FontName = "Times New Roman"
                    recordRange3.CharacterFormat.FontSize = 9
                    recordRange3.CharacterFormat.Bold = True

                    row12 = row12 + 1
                Next
            End If
            bookmark.MoveToBookmark("C29AnnAdd7AmountTo")
            ' Only this amount passes through Val and CStr, so blank text becomes "0" and
            ' "1500.50" becomes "1500.5".
            bookmark.InsertText(CStr(Val(txtTotAmountClause.Text)))
            bookmark.MoveToBookmark("C29AnnAdd10AA")
            bookmark.InsertText(txtDeducUs10aa.Text)
            bookmark.MoveToBookmark("C29AnnAdd35AD")
            bookmark.InsertText(txtDeducUs35ad.Text)
            bookmark.MoveToBookmark("C29AnnAddAdjusTo")
            bookmark.InsertText(txtAdjustedTotalInc.Text)
            bookmark.MoveToBookmark("C29AnnAddAlterMini")
            bookmark.InsertText(txtMinAltrnteTax.Text)

            ' The PDF is saved as 29C.pdf in the process's current directory rather than the
            ' application folder, so each run overwrites the last one, and that file is then
            ' opened through the operating system.
            Dim render As DocToPDFConverter = New DocToPDFConverter
            Dim pdf As PdfDocument = render.ConvertToPDF(Doc)
            'Save and close the PDF document.

            pdf.Save("29C.pdf")
            pdf.Close()
            'Open the saved document.
            System.Diagnostics.Process.Start(New System.Diagnostics.ProcessStartInfo("29C.pdf"))
        End If
    End Sub

End Class
