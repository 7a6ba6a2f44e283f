' Fills parts of a Word income-statement report built with Syncfusion DocIO: the notes table, the
' signature table and the unabsorbed depreciation table in the first section. Each routine finds
' its table by the position of a name in STTableCollection, so that list must hold the section's
' table names in the same order as document.Sections(0).Tables. When a table is dropped from the
' body, its name is removed from the list in the same step, so later IndexOf lookups still point
' at the right table. Data comes from queries built on the shared intAssesseeNo and strAY, and
' from the shared dtOption and dtAssessee tables.
Option Strict Off
Option Explicit On
Imports System.Drawing.Imaging
Imports System.Data.SqlClient
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO
Imports Syncfusion.Pdf.Interactive
Imports Syncfusion.DocIO.ReportWriter

Partial Public Class clsSTIncWord

    ''' <summary>
    ''' Adds each non-blank note for the assessee and year as a "Notes:" row (passed with a trailing
    ''' True flag) followed by the note text. It deletes the note table when the query returns
    ''' nothing, then builds the signature block from the option flags.
    ''' </summary>
    Private Shared Sub StOfIncNoteDetails(ByRef bookmarkNavigator As BookmarksNavigator, ByRef characterformat As WCharacterFormat, ByRef document As WordDocument, ByRef STTableCollection As List(Of String))
        Dim linetable As IWTable = document.Sections(0).Tables(STTableCollection.IndexOf("Note"))
        Dim dtTable As DataTable
        Dim strNotes As String

        ' The assessment year is quoted by doubling single quotes, while the assessee number is
        ' joined into the SQL as it stands.
        StrSql = "SELECT Notes FROM Remarks WHERE AssesseeNo = " & intAssesseeNo & " AND AY = '" & Replace(strAY, "'", "''") & "'"
        dtTable = GetTable(StrSql)

        ' Only an empty result removes the table; if rows exist but every note is blank, the table
        ' stays with no rows added.
        If dtTable.Rows.Count > 0 Then
            For k As Short = 0 To dtTable.Rows.Count - 1
                strNotes = Trim(dtTable.Rows(k).Item("Notes").ToString)
                ' Blank notes are skipped by their trimmed value, but the row written below uses
                ' the untrimmed text.
                If strNotes = "" Then Continue For

                AddRowWithData(linetable, "Notes:", "", "", "", , , , , , , , , , , , , True)
                AddRowWithData(linetable, dtTable.Rows(k).Item("Notes").ToString, "", "", "")
            Next
        Else
            ' Removing the table and its name together keeps STTableCollection aligned with the
            ' body's tables for the Sign lookup below.
            document.Sections(0).Body.ChildEntities.Remove(linetable)
            STTableCollection.Remove("Note")
        End If
        dtTable.Dispose()

        ' blnAckPVSign is True only when both option keys exist and both values compare equal to
        ' True.
        Dim blnAckPVSign As Boolean = False
        If dtOption.Select("KeyName = 'SignatureofAssessee'").Length > 0 And dtOption.Select("KeyName = 'SignatureofCounsel'").Length > 0 Then
            If dtOption.Select("KeyName = 'SignatureofAssessee'")(0)("KeyValue") = True And dtOption.Select("KeyName = 'SignatureofCounsel'")(0)("KeyValue") = True Then blnAckPVSign = True
        End If

        ' This lookup comes after the possible removal of the Note table, so it depends on the
        ' list having been kept in step.
        Dim linetable23 As IWTable = document.Sections(0).Tables(STTableCollection.IndexOf("Sign")) 'sign

        ' With both signatures, one row puts the counsel name beside the assessee name, or the
        ' employer name when the counsel name is empty.
        If blnAckPVSign = True Then
            If dtOption.Select("KeyName = 'NameofCounsel'")(0)("KeyValue") = "" Then
                AddRowWithData(linetable23, strEmployerName, dtAssessee.Rows(0).Item("AssesseeName").ToString, "", "")
            Else
                AddRowWithData(linetable23, dtOption.Select("KeyName = 'NameofCounsel'")(0)("KeyValue"), dtAssessee.Rows(0).Item("AssesseeName").ToString, "", "")
            End If

        ElseIf dtOption.Select("KeyName = 'SignatureofAssessee'").Length > 0 Then
            ' This branch runs whenever the assessee key exists but the pair check failed, so the
            ' counsel branch is tried only when there is no assessee key; a False value here adds
            ' nothing and keeps the table.
            If dtOption.Select("KeyName = 'SignatureofAssessee'")(0)("KeyValue") = True Then
                AddRowWithData(linetable23, "", "(Signature of Assessee)", "", "")
                AddRowWithData(linetable23, "", dtAssessee.Rows(0).Item("AssesseeName").ToString, "", "", , , , , , , , , , True)
            End If

        ElseIf dtOption.Select("KeyName = 'SignatureofCounsel'").Length > 0 Then
            If dtOption.Select("KeyName = 'SignatureofCounsel'")(0)("KeyValue") = True Then
                ' A non-empty counsel name gives a counsel caption and name row; otherwise the
                ' employer name is used under an employer caption.
                If dtOption.Select("KeyName = 'NameofCounsel'")(0)("KeyValue") <> "" Then
                    AddRowWithData(linetable23, "", "(Signature of Counsel)", "", "")
                    AddRowWithData(linetable23, "", dtOption.Select("KeyName = 'NameofCounsel'")(0)("KeyValue"), "", "", , , , , , , , , , True)
                Else
                    AddRowWithData(linetable23, "", "(Signature of Employer)", "", "")
                    AddRowWithData(linetable23, "", strEmployerName, "", "", , , , , , , , , , True)
                End If
            End If

        Else
            ' Neither signature key exists, so the table and its name are both dropped.
            document.Sections(0).Body.ChildEntities.Remove(linetable23)
            STTableCollection.Remove("Sign")
        End If
    End Sub

    ''' <summary>
    ''' Copies each UnabsorbedDepreciation row for the assessee and year into seven cells of the
    ''' named table; when there are no records, the table is left untouched.
    ''' </summary>
    Private Shared Sub UnabsorbedDepreciation(ByRef bookmarkNavigator As BookmarksNavigator, ByRef characterformat As WCharacterFormat, ByRef document As WordDocument, ByRef STTableCollection As List(Of String))
        Dim intRowLevel As Short = 0
        Dim linetable As IWTable

        Dim dtUDep As DataTable
        StrSql = "SELECT * FROM UnabsorbedDepreciation WHERE AssesseeNo = " & intAssesseeNo & " AND AY = '" & Replace(strAY, "'", "''") & "'"
        dtUDep = GetTable(StrSql)

        If dtUDep.Rows.Count > 0 Then
            intRowLevel = 0
            linetable = document.Sections(0).Tables(STTableCollection.IndexOf("UnabsorbedDepreciation"))
            ' One row is added here and one more for each record except the last, so n records add
            ' n rows; for 2 records the rows are written at table rows 3 and 4. This lines up only
            ' when the template table holds three rows before the call.
            linetable.AddRow(True, True)

            For r As Integer = 0 To dtUDep.Rows.Count - 1
                intRowLevel = r + 3

                If r < dtUDep.Rows.Count - 1 Then linetable.AddRow(True, True)

                ' Values go in as their ToString text with no number formatting, so a DBNull cell
                ' shows as empty text.
                CType(linetable(intRowLevel, 0), WTextBody).AddParagraph.AppendText(dtUDep.Rows(r)("AY").ToString)
                CType(linetable(intRowLevel, 1), WTextBody).AddParagraph.AppendText(dtUDep.Rows(r)("DepAmtofBroForward").ToString)
                CType(linetable(intRowLevel, 2), WTextBody).AddParagraph.AppendText(dtUDep.Rows(r)("DepAmtofSetoff").ToString)
                CType(linetable(intRowLevel, 3), WTextBody).AddParagraph.AppendText(dtUDep.Rows(r)("DepAmtCarriedForward").ToString)
                CType(linetable(intRowLevel, 4), WTextBody).AddParagraph.AppendText(dtUDep.Rows(r)("AllowAmtofBroForward").ToString)
                CType(linetable(intRowLevel, 5), WTextBody).AddParagraph.AppendText(dtUDep.Rows(r)("AllowAmtofSetoff").ToString)
                CType(linetable(intRowLevel, 6), WTextBody).AddParagraph.AppendText(dtUDep.Rows(r)("AllowAmtCarriedForward").ToString)
            Next
        End If
        dtUDep.Dispose()
    End Sub
End Class
