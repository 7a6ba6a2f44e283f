' Builds the Form 16 Crystal report, shows it in the preview form and, during bulk export, also
' writes it to a PDF file. The preview click first runs the save handler and stores the margin and
' Part B settings. It then loads the report file, fills it through PopulateForm16, and applies A4
' portrait layout with the user's margins. Export reuses the same loaded report object.
Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Partial Public Class frmForm16Old
    Inherits System.Windows.Forms.Form

#Region "Report Preview"
    Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        ' The save handler runs first, so everything that follows comes after the save.
        Call btnSave_Click(sender, e)
        ReportToPreview = Nothing
        AddUpdateApplicationSetting("Form16Top", updwnTop.Value)
        AddUpdateApplicationSetting("Form16Left", updwnLeft.Value)
        ' The check box state is stored as the text "True" or "False".
        AddUpdateApplicationSetting("Form16PartBNext", IIf(chkPartBPreview.Checked, "True", "False"))
        ReportToPreview = New ReportClass
        ReportToPreview.FileName = Application.StartupPath & "\Report\Form16.rpt"
        ReportToPreview.Load(Application.StartupPath & "\Report\Form16.rpt", OpenReportMethod.OpenReportByDefault)
        Call PopulateForm16(ReportToPreview)

        ReportToPreview.PrintOptions.PaperOrientation = PaperOrientation.Portrait
        ReportToPreview.PrintOptions.PaperSize = PaperSize.PaperA4
        Dim margin As PageMargins
        ' Converts millimetres to twips at about 56.7 twips per millimetre, so 10 becomes 567.
        margin.leftMargin = Val(updwnLeft.Value) * 56.7
        margin.topMargin = Val(updwnTop.Value) * 56.7
        ReportToPreview.PrintOptions.ApplyPageMargins(margin)

        frmReportPreview.CrystalReportViewer1.ReportSource = ReportToPreview
        frmReportPreview.Show()
        If blnBulkExport Then
            Dim CrExportOptions As ExportOptions
            Dim CrDiskFileDestinationOptions As New DiskFileDestinationOptions
            Dim CrFormatTypeOptions As New PdfRtfWordFormatOptions
            ' The file is named from the first assessee row's PAN and the first four characters of
            ' strAY. This throws if dtAssessee has no rows or strAY is shorter than four
            ' characters.
            CrDiskFileDestinationOptions.DiskFileName = strSaveFile & "\" & dtAssessee.Rows(0).Item("PAN").ToString & "-" & strAY.Substring(0, 4).ToString & ".pdf"
            CrExportOptions = ReportToPreview.ExportOptions
            With CrExportOptions
                .ExportDestinationType = ExportDestinationType.DiskFile
                .ExportFormatType = ExportFormatType.PortableDocFormat
                .DestinationOptions = CrDiskFileDestinationOptions
                .FormatOptions = CrFormatTypeOptions
            End With
            ReportToPreview.Export()
            ' Closing the preview after the export means bulk runs do not leave preview windows
            ' open.
            frmReportPreview.Close()
        End If
    End Sub

#End Region
End Class
