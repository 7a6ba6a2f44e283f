' Builds Syncfusion DocIO Word tables from caller data. AddRowWithData appends one row to an
' existing table and fills up to four cells, each with its own bold, underline, alignment and
' border options chosen by flags, so calling it repeatedly on one table builds a report row by
' row. InsertDataTableToWord instead creates a new bordered table in a section and copies a whole
' DataTable into it, with the column names as a grey header row.
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.DLS
Partial Public Class clsSTIncWord

    ''' <summary>
    ''' The table is passed ByRef but is only changed, never reassigned. Cells 0 to 3 of the new row
    ''' are indexed directly, so rows must have at least four cells whenever data3 or data4 is
    ''' non-empty. An empty string leaves that cell blank, and none of that cell's formatting flags
    ''' are applied.
    ''' </summary>
    Shared Sub AddRowWithData(ByRef table8 As IWTable, Optional data1 As String = "", Optional data2 As String = "", Optional data3 As String = "", Optional data4 As String = "", Optional ByVal bold1 As Boolean = False, Optional ByVal underline1 As Boolean = False, Optional ByVal bold2 As Boolean = False, Optional ByVal underline2 As Boolean = False, Optional ByVal bold3 As Boolean = False, Optional ByVal underline3 As Boolean = False, Optional ByVal bold4 As Boolean = False, Optional ByVal underline4 As Boolean = False, Optional ByVal BoldUnderline1 As Boolean = False, Optional ByVal BoldUnderline2 As Boolean = False, Optional ByVal BoldUnderline3 As Boolean = False, Optional ByVal BoldUnderline4 As Boolean = False, Optional ByVal Boldcolor As Boolean = False, Optional ByVal BoldUnderlineCentre As Boolean = False, Optional ByVal Data1RightAlignment1 As Boolean = False, Optional Data3TopBorder As Boolean = False, Optional Data4TopBorder As Boolean = False)
        table8.AddRow(True, True)
        ' The row just added is the last one, so its index is Count - 1; for example, a table with
        ' 5 rows after AddRow gives rowIndex 4.
        Dim rowIndex As Integer = table8.Rows.Count - 1
        If (data1 <> "") Then
            ' The flags are tested in order and only the first true one takes effect: with
            ' Boldcolor and bold1 both true, the text becomes bold, single-underlined and black,
            ' and bold1 is ignored.
            If Boldcolor = True Then
                Dim paragraph As IWParagraph = table8(rowIndex, 0).AddParagraph()
                Dim textRange8 As IWTextRange = paragraph.AppendText(data1)

                textRange8.CharacterFormat.Bold = True
                textRange8.CharacterFormat.UnderlineStyle = UnderlineStyle.Single
                textRange8.CharacterFormat.TextColor = Color.Black
            ElseIf BoldUnderline1 = True Then
                Dim paragraph As IWParagraph = table8(rowIndex, 0).AddParagraph()
                Dim textRange8 As IWTextRange = paragraph.AppendText(data1)

                textRange8.CharacterFormat.Bold = True
                textRange8.CharacterFormat.UnderlineStyle = UnderlineStyle.Single
            ElseIf BoldUnderlineCentre = True Then
                Dim paragraph As IWParagraph = table8(rowIndex, 0).AddParagraph()
                Dim textRange8 As IWTextRange = paragraph.AppendText(data1)

                textRange8.CharacterFormat.Bold = True
                textRange8.CharacterFormat.FontSize = 14.0F
                textRange8.CharacterFormat.UnderlineStyle = UnderlineStyle.Single
                textRange8.CharacterFormat.TextColor = Color.Black
                table8(rowIndex, 0).Paragraphs(0).ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Center
            ElseIf bold1 = True Then
                table8(rowIndex, 0).AddParagraph.AppendText(data1).CharacterFormat.Bold = True
            ElseIf underline1 = True Then
                table8(rowIndex, 0).AddParagraph.AppendText(data1).CharacterFormat.UnderlineStyle = UnderlineStyle.Single
            Else
                table8(rowIndex, 0).AddParagraph.AppendText(data1)
            End If

            ' This runs after the styling chain, so right alignment can combine with any
            ' first-cell style, and it replaces the centring from BoldUnderlineCentre when both
            ' are set.
            If Data1RightAlignment1 = True Then
                table8(rowIndex, 0).Paragraphs(0).ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right
            End If
        End If

        If (data2 <> "") Then
            ' Here the bold text gets a single top border on the paragraph instead of an
            ' underline.
            If BoldUnderline2 = True Then
                ' Add a paragraph to the second cell and append some text and formatting
                Dim paragraph As IWParagraph = table8(rowIndex, 1).AddParagraph()
                Dim textRange8 As IWTextRange = paragraph.AppendText(data2)

                textRange8.CharacterFormat.Bold = True
                table8(rowIndex, 1).Paragraphs(0).ParagraphFormat.Borders.Top.BorderType = BorderStyle.Single
            ElseIf bold2 = True Then
                table8(rowIndex, 1).AddParagraph.AppendText(data2).CharacterFormat.Bold = True
            ElseIf underline2 = True Then
                table8(rowIndex, 1).AddParagraph.AppendText(data2).CharacterFormat.UnderlineStyle = UnderlineStyle.Single
            Else
                table8(rowIndex, 1).AddParagraph.AppendText(data2)
            End If
            ' Cells 1 to 3 are always right-aligned when they hold text; only the first column's
            ' alignment is optional.
            table8(rowIndex, 1).Paragraphs(0).ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right
        End If

        If (data3 <> "") Then
            If BoldUnderline3 = True Then
                Dim paragraph As IWParagraph = table8(rowIndex, 2).AddParagraph()
                Dim textRange8 As IWTextRange = paragraph.AppendText(data3)

                textRange8.CharacterFormat.Bold = True
                ' Unlike the other columns, the third column's combined style uses a double
                ' underline.
                textRange8.CharacterFormat.UnderlineStyle = UnderlineStyle.Double
            ElseIf bold3 = True Then
                table8(rowIndex, 2).AddParagraph.AppendText(data3).CharacterFormat.Bold = True
            ElseIf underline3 = True Then
                table8(rowIndex, 2).AddParagraph.AppendText(data3).CharacterFormat.UnderlineStyle = UnderlineStyle.Single
            Else
                table8(rowIndex, 2).AddParagraph.AppendText(data3)
            End If
            table8(rowIndex, 2).Paragraphs(0).ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right
            ' The thick top border is added outside the style chain, so it can be added to any
            ' third-column style.
            If Data3TopBorder = True Then
                table8(rowIndex, 2).Paragraphs(0).ParagraphFormat.Borders.Top.BorderType = BorderStyle.Thick
            End If
        End If

        If (data4 <> "") Then
            If BoldUnderline4 = True Then
                Dim paragraph As IWParagraph = table8(rowIndex, 3).AddParagraph()
                Dim textRange8 As IWTextRange = paragraph.AppendText(data4)

                textRange8.CharacterFormat.Bold = True

                ' The fourth column's combined style draws a thick bottom border instead of an
                ' underline; if Data4TopBorder is also set, the cell gets both borders.
                table8(rowIndex, 3).Paragraphs(0).ParagraphFormat.Borders.Bottom.BorderType = BorderStyle.Thick
            ElseIf bold4 = True Then
                table8(rowIndex, 3).AddParagraph.AppendText(data4).CharacterFormat.Bold = True
            ElseIf underline4 = True Then
                table8(rowIndex, 3).AddParagraph.AppendText(data4).CharacterFormat.UnderlineStyle = UnderlineStyle.Single
            Else
                table8(rowIndex, 3).AddParagraph.AppendText(data4)
            End If
            table8(rowIndex, 3).Paragraphs(0).ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right
            If Data4TopBorder = True Then
                table8(rowIndex, 3).Paragraphs(0).ParagraphFormat.Borders.Top.BorderType = BorderStyle.Thick
            End If
        End If

    End Sub
    ''' <summary>
    ''' Unlike AddRowWithData, this creates its own table in the section instead of extending an
    ''' existing one.
    ''' </summary>
    Public Shared Sub InsertDataTableToWord(ByVal section As IWSection, ByVal dt As DataTable)
        Dim table As IWTable = section.AddTable()
        table.TableFormat.Borders.BorderType = BorderStyle.Single
        ' One extra row holds the column names; for example, a DataTable of 3 rows and 2 columns
        ' gives a 4 by 2 grid, and a DataTable with no rows gives just the header row.
        table.ResetCells(dt.Rows.Count + 1, dt.Columns.Count)
        'Write DataTable column names as header row
        Dim i As Integer
        For i = 0 To dt.Columns.Count - 1
            table.Rows(0).Cells(i).AddParagraph.AppendText(dt.Columns(i).ColumnName)
            table.Rows(0).Cells(i).CellFormat.BackColor = Color.LightGray
        Next
        'Write DataTable data
        For j As Integer = 0 To dt.Rows.Count - 1
            For k As Integer = 0 To dt.Columns.Count - 1
                ' DataTable row j goes into table row j + 1, below the header. ToString turns
                ' DBNull into an empty cell, and numbers and dates are written in the current
                ' culture's format.
                table.Rows(j + 1).Cells(k).AddParagraph.AppendText(dt.Rows(j)(k).ToString())
            Next

        Next
    End Sub
End Class
