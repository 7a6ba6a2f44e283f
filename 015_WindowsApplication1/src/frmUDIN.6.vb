' Loads the first sheet of an Excel workbook into a DataTable and renames its columns by position.
' It also keeps only rows where some particulars column holds one exact label. The append handler
' matches rows of the sprICAIUDIN grid to the sprUdin grid by a key column, copies the UDIN and a
' form code across, and highlights each matched pair. The export handler saves the sprICAIUDIN
' grid as HTML.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb

Partial Public Class frmUDIN
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Renames columns by position, so the table needs at least 22 columns in this fixed order;
    ''' fewer columns throw an index error.
    ''' </summary>
    Private Sub RenameColumns(ByVal dt As DataTable)
        dt.Columns(0).ColumnName = "SR.NO"
        dt.Columns(1).ColumnName = "UDIN"
        dt.Columns(2).ColumnName = "MRN"
        dt.Columns(3).ColumnName = "Firm"
        dt.Columns(4).ColumnName = "Document Type"
        dt.Columns(5).ColumnName = "Document Sub-Type"
        dt.Columns(6).ColumnName = "Document Description"
        dt.Columns(7).ColumnName = "Date of Signing of Document"
        dt.Columns(8).ColumnName = "AY/FY"
        dt.Columns(9).ColumnName = "Created Date/Time"
        dt.Columns(10).ColumnName = "Remarks"
        dt.Columns(11).ColumnName = "Status"
        dt.Columns(12).ColumnName = "Particulars 1"
        dt.Columns(13).ColumnName = "Figures/Values 1"
        dt.Columns(14).ColumnName = "Particulars 2"
        dt.Columns(15).ColumnName = "Figures/Values 2"
        dt.Columns(16).ColumnName = "Particulars 3"
        dt.Columns(17).ColumnName = "Figures/Values 3"
        dt.Columns(18).ColumnName = "Particulars 4"
        dt.Columns(19).ColumnName = "Figures/Values 4"
        dt.Columns(20).ColumnName = "Particulars 5"
        dt.Columns(21).ColumnName = "Figures/Values 5"
    End Sub

    Private Function LoadExcelToDataTable(ByVal filePath As String) As DataTable
        ' HDR=YES treats the first sheet row as headers, and IMEX=1 reads mixed-type columns as
        ' text.
        Dim connString As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & filePath & ";Extended Properties='Excel 12.0 Xml;HDR=YES;IMEX=1;'"
        Dim dt As New DataTable()
        Using conn As New OleDbConnection(connString)
            conn.Open()
            ' Reads only the first table the provider lists and ignores any other sheets; a
            ' workbook with no tables throws here.
            Dim sheetName As String = conn.GetSchema("Tables").Rows(0)("TABLE_NAME").ToString()
            Dim da As New OleDbDataAdapter("SELECT * FROM [" & sheetName & "]", conn)
            da.Fill(dt)
        End Using
        Return dt
    End Function

    ''' <summary>
    ''' Clone copies only the columns, so the result starts empty and gets only the rows that match.
    ''' </summary>
    Private Function FilterByPANInParticulars(dt As DataTable) As DataTable
        Dim filteredTable As DataTable = dt.Clone()

        For Each row As DataRow In dt.Rows
            Dim found As Boolean = False

            ' Loop through all columns to check for 'PAN of the Assessee/ Auditee' in Particulars columns
            For Each col As DataColumn In dt.Columns
                ' The column-name test ignores case, but the cell value below must match exactly
                ' after trimming, case included.
                If col.ColumnName.ToLower().Contains("particulars") Then
                    Dim val As String = Convert.ToString(row(col)).Trim()
                    If val = "PAN of the Assessee/ Auditee" Then
                        found = True
                        ' Leaves only the column loop, because one match is enough to keep the
                        ' row.
                        Exit For
                    End If
                End If
            Next

            If found Then
                filteredTable.ImportRow(row)
            End If
        Next

        Return filteredTable
    End Function

    Private Sub btnAppend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAppend.Click
        Dim matchFound As Boolean = False

        ' The Short counters overflow if a grid has more than 32767 non-empty rows.
        For row As Short = 0 To sprICAIUDIN_Sheet1.NonEmptyRowCount - 1
            For r As Short = 0 To sprUdin_Sheet1.NonEmptyRowCount - 1

                ' Column 2 of sprUdin is the key, matched against column 22 of sprICAIUDIN.
                If sprUdin_Sheet1.Cells(r, 2).Text.Trim() = sprICAIUDIN_Sheet1.Cells(row, 22).Text.Trim() Then

                    sprUdin_Sheet1.Cells(r, 5).Text = sprICAIUDIN_Sheet1.Cells(row, 1).Text
                    ' "Form 3CB" is checked first; for example, "Form 3CB" gives "F3CB-3CD". If
                    ' neither form appears, column 6 keeps its old text.
                    If sprICAIUDIN_Sheet1.Cells(row, 5).Text.Contains("Form 3CB") Then
                        sprUdin_Sheet1.Cells(r, 6).Text = "F3CB-3CD"
                    ElseIf sprICAIUDIN_Sheet1.Cells(row, 5).Text.Contains("Form 3CA") Then
                        sprUdin_Sheet1.Cells(r, 6).Text = "F3CA-3CD"
                    End If

                    sprUdin_Sheet1.Rows(r).BackColor = Color.LightGreen
                    sprICAIUDIN_Sheet1.Rows(row).BackColor = Color.LightGreen

                    matchFound = True
                    ' Stops at the first matching sprUdin row, so each source row updates at most
                    ' one target row.
                    Exit For
                End If

            Next
        Next

        ' Success is reported if at least one pair matched, even when other rows did not.
        If matchFound Then
            ShowMessage("UDIN no.Updated successfully in UDIN List.")
            TabControl1.SelectedIndex = 1
        Else
            ShowErrorMessage("Data not matched with UDIN List.")
        End If
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        On Error GoTo PROC_ERR
        Dim strFileName As String
        Dim objFD As New SaveFileDialog

        With objFD
            .Filter = "xls files (*.xls)|*.xls|All files (*.*)|*.*"
            .FilterIndex = 1
            .RestoreDirectory = True
            .FileName = "ICAI_UDIN_Report"
            If .ShowDialog = Windows.Forms.DialogResult.OK = True Then
                strFileName = .FileName
                ' Writes HTML even though the dialog offers an .xls extension.
                sprICAIUDIN_Sheet1.SaveHtml((strFileName))
                ShowMessage("File Exported Successfully.")
            End If
        End With
PROC_EXIT:
        Exit Sub
PROC_ERR:
        ' Any error in the handler is reported under this label, and the handler then exits.
        ReportErrors("frmUDIN - btnExport_Click")
        Resume PROC_EXIT
    End Sub
End Class
