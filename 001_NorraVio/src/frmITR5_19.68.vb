' Fills one details grid on the ITR-5 form from in-memory DataTables, loads those tables from
' IT_TablePrint or as placeholder copies, and sizes spread controls to their tab pages.
' FillITRDetails has to run first, because it assigns every dt field that ITRDetailsLoad reads;
' those queries are keyed by intAssesseeNo and strAY. ITRDetailsLoad then uses ITRDetailsTag to
' pick one table. It copies that table's col1..colN fields into sprITRDetails_Sheet1, leaving a
' blank row at the bottom, and finally calls sprITRDetails_Change so anything derived from the
' grid sees the new rows. SetSpreadWidth stands apart and only resizes controls for the tab index
' it is given.
Imports System.Data.OleDb
Imports Word = Microsoft.Office.Interop.Word
Imports System.Math
Imports GalreRen.ControlChecker
Imports Microsoft.Office.Interop
Imports System.Security.Cryptography
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.Drawing
Imports System.ComponentModel
Imports FarPoint.Win.Spread
Imports System.Data.SqlClient

Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds sprITRDetails_Sheet1 from the table chosen by ITRDetailsTag. Each case copies
    ''' DataTable columns col1, col2 ... colN into grid columns 0 to N-1 by position, with N running
    ''' from 2 to 10 depending on the category. The grid's column layout therefore has to match the
    ''' chosen table. A tag that matches no case leaves the grid as two empty rows.
    ''' </summary>
    Private Sub ITRDetailsLoad()
        ' Dropping to zero rows removes whatever the previous category left behind before the grid
        ' is set back to two starting rows.
        sprITRDetails_Sheet1.RowCount = 0
        sprITRDetails_Sheet1.RowCount = 2
        ' The total box is reset to 0 before filling. The change handler called at the end runs
        ' after this reset, so anything it writes here replaces the 0.
        txtITRDetails.Text = 0

        Select Case ITRDetailsTag
            Case "LTCG_2dDed"
                Dim i As Int16
                ' The loop runs from 0 to Rows.Count - 1, so an empty table skips it and the two
                ' blank rows remain.
                For i = 0 To dtLTCG_2dDed.Rows.Count - 1
                    ' Grows the grid one row at a time so a blank row always stays below the data.
                    ' Trace with 2 starting rows and 3 data rows: at i=0, 0>=1 is false; at i=1,
                    ' 1>=1 is true and RowCount becomes 3; at i=2, 2>=2 is true and RowCount
                    ' becomes 4. Rows 0-2 end up filled and row 3 empty. With a single data row no
                    ' growth happens and row 1 stays blank.
                    If i >= sprITRDetails_Sheet1.RowCount - 1 Then
                        sprITRDetails_Sheet1.RowCount += 1
                    End If
                    ' ToString on a DBNull field gives an empty string, so missing values show as
                    ' blank cells instead of raising an error.
                    sprITRDetails_Sheet1.Cells(i, 0).Text = dtLTCG_2dDed.Rows(i)("col1").ToString
                    sprITRDetails_Sheet1.Cells(i, 1).Text = dtLTCG_2dDed.Rows(i)("col2").ToString
                Next
            ' The LTCG_10dDed tag reads dtLTCG_9dDed. FillITRDetails fills that same field from
            ' the LTCG_10dDed Description, so tag and stored Description agree even though the
            ' field name differs.
            Case "LTCG_10dDed"
                Dim i As Int16
                For i = 0 To dtLTCG_9dDed.Rows.Count - 1
                    If i >= sprITRDetails_Sheet1.RowCount - 1 Then
                        sprITRDetails_Sheet1.RowCount += 1
                    End If
                    sprITRDetails_Sheet1.Cells(i, 0).Text = dtLTCG_9dDed.Rows(i)("col1").ToString
                    sprITRDetails_Sheet1.Cells(i, 1).Text = dtLTCG_9dDed.Rows(i)("col2").ToString
                Next
            Case "LTCG_DeemedInc"
                Dim i As Int16
                For i = 0 To dtLTCG_DeemedInc.Rows.Count - 1
                    If i >= sprITRDetails_Sheet1.RowCount - 1 Then
                        sprITRDetails_Sheet1.RowCount += 1
                    End If
                    sprITRDetails_Sheet1.Cells(i, 0).Text = dtLTCG_DeemedInc.Rows(i)("col1").ToString
                    sprITRDetails_Sheet1.Cells(i, 1).Text = dtLTCG_DeemedInc.Rows(i)("col2").ToString
                    sprITRDetails_Sheet1.Cells(i, 2).Text = dtLTCG_DeemedInc.Rows(i)("col3").ToString
                    sprITRDetails_Sheet1.Cells(i, 3).Text = dtLTCG_DeemedInc.Rows(i)("col4").ToString
                    sprITRDetails_Sheet1.Cells(i, 4).Text = dtLTCG_DeemedInc.Rows(i)("col5").ToString
                Next
            Case "LTCG_Land"
                Dim i As Int16
                For i = 0 To dtLTCG_Land.Rows.Count - 1
                    If i >= sprITRDetails_Sheet1.RowCount - 1 Then
                        sprITRDetails_Sheet1.RowCount += 1
                    End If
                    sprITRDetails_Sheet1.Cells(i, 0).Text = dtLTCG_Land.Rows(i)("col1").ToString
                    sprITRDetails_Sheet1.Cells(i, 1).Text = dtLTCG_Land.Rows(i)("col2").ToString
                    sprITRDetails_Sheet1.Cells(i, 2).Text = dtLTCG_Land.Rows(i)("col3").ToString
                    sprITRDetails_Sheet1.Cells(i, 3).Text = dtLTCG_Land.Rows(i)("col4").ToString
                    sprITRDetails_Sheet1.Cells(i, 4).Text = dtLTCG_Land.Rows(i)("col5").ToString
                    sprITRDetails_Sheet1.Cells(i, 5).Text = dtLTCG_Land.Rows(i)("col6").ToString
                    sprITRDetails_Sheet1.Cells(i, 6).Text = dtLTCG_Land.Rows(i)("col7").ToString
                Next
            Case "LTCG_LandDed"
                Dim i As Int16
                For i = 0 To dtLTCG_LandDed.Rows.Count - 1
                    If i >= sprITRDetails_Sheet1.RowCount - 1 Then
                        sprITRDetails_Sheet1.RowCount += 1
                    End If
                    sprITRDetails_Sheet1.Cells(i, 0).Text = dtLTCG_LandDed.Rows(i)("col1").ToString
                    sprITRDetails_Sheet1.Cells(i, 1).Text = dtLTCG_LandDed.Rows(i)("col2").ToString
                    sprITRDetails_Sheet1.Cells(i, 2).Text = dtLTCG_LandDed.Rows(i)("col3").ToString
                Next
            Case "STCG_DeemedCG"
                Dim i As Int16
                For i = 0 To dtSTCG_DeemedCG.Rows.Count - 1
                    If i >= sprITRDetails_Sheet1.RowCount - 1 Then
                        sprITRDetails_Sheet1.RowCount += 1
                    End If
                    sprITRDetails_Sheet1.Cells(i, 0).Text = dtSTCG_DeemedCG.Rows(i)("col1").ToString
                    sprITRDetails_Sheet1.Cells(i, 1).Text = dtSTCG_DeemedCG.Rows(i)("col2").ToString
                    sprITRDetails_Sheet1.Cells(i, 2).Text = dtSTCG_DeemedCG.Rows(i)("col3").ToString
                    sprITRDetails_Sheet1.Cells(i, 3).Text = dtSTCG_DeemedCG.Rows(i)("col4").ToString
                    sprITRDetails_Sheet1.Cells(i, 4).Text = dtSTCG_DeemedCG.Rows(i)("col5").ToString
                Next
            Case "STCG_6FDed"
                Dim i As Int16
                For i = 0 To dtSTCG_6FDed.Rows.Count - 1
                    If i >= sprITRDetails_Sheet1.RowCount - 1 Then
                        sprITRDetails_Sheet1.RowCount += 1
                    End If
                    sprITRDetails_Sheet1.Cells(i, 0).Text = dtSTCG_6FDed.Rows(i)("col1").ToString
                    sprITRDetails_Sheet1.Cells(i, 1).Text = dtSTCG_6FDed.Rows(i)("col2").ToString
                Next
            Case "STCG_LandDed"
                Dim i As Int16
                For i = 0 To dtSTCG_LandDed.Rows.Count - 1
                    If i >= sprITRDetails_Sheet1.RowCount - 1 Then
                        sprITRDetails_Sheet1.RowCount += 1
                    End If
                    sprITRDetails_Sheet1.Cells(i, 0).Text = dtSTCG_LandDed.Rows(i)("col1").ToString
                    sprITRDetails_Sheet1.Cells(i, 1).Text = dtSTCG_LandDed.Rows(i)("col2").ToString
                    sprITRDetails_Sheet1.Cells(i, 2).Text = dtSTCG_LandDed.Rows(i)("col3").ToString
                Next
            Case "STCG_Land"
                Dim i As Int16
                For i = 0 To dtSTCG_Land.Rows.Count - 1
                    If i >= sprITRDetails_Sheet1.RowCount - 1 Then
                        sprITRDetails_Sheet1.RowCount += 1
                    End If
                    sprITRDetails_Sheet1.Cells(i, 0).Text = dtSTCG_Land.Rows(i)("col1").ToString
                    sprITRDetails_Sheet1.Cells(i, 1).Text = dtSTCG_Land.Rows(i)("col2").ToString
                    sprITRDetails_Sheet1.Cells(i, 2).Text = dtSTCG_Land.Rows(i)("col3").ToString
                    sprITRDetails_Sheet1.Cells(i, 3).Text = dtSTCG_Land.Rows(i)("col4").ToString
                    sprITRDetails_Sheet1.Cells(i, 4).Text = dtSTCG_Land.Rows(i)("col5").ToString
                    sprITRDetails_Sheet1.Cells(i, 5).Text = dtSTCG_Land.Rows(i)("col6").ToString
                    sprITRDetails_Sheet1.Cells(i, 6).Text = dtSTCG_Land.Rows(i)("col7").ToString
                Next
            Case "PL_TR_OOR"
                Dim i As Int16
                For i = 0 To dtPL_TR_OOR.Rows.Count - 1
                    If i >= sprITRDetails_Sheet1.RowCount - 1 Then
                        sprITRDetails_Sheet1.RowCount += 1
                    End If
                    sprITRDetails_Sheet1.Cells(i, 0).Text = dtPL_TR_OOR.Rows(i)("col1").ToString
                    sprITRDetails_Sheet1.Cells(i, 1).Text = dtPL_TR_OOR.Rows(i)("col2").ToString
                Next
            Case "PL_TR_ODE"
                Dim i As Int16
                For i = 0 To dtPL_TR_ODE.Rows.Count - 1
                    If i >= sprITRDetails_Sheet1.RowCount - 1 Then
                        sprITRDetails_Sheet1.RowCount += 1
                    End If
                    sprITRDetails_Sheet1.Cells(i, 0).Text = dtPL_TR_ODE.Rows(i)("col1").ToString
                    sprITRDetails_Sheet1.Cells(i, 1).Text = dtPL_TR_ODE.Rows(i)("col2").ToString
                Next
            Case "PL_AOI"
                Dim i As Int16
                For i = 0 To dtPL_AOI.Rows.Count - 1
                    If i >= sprITRDetails_Sheet1.RowCount - 1 Then
                        sprITRDetails_Sheet1.RowCount += 1
                    End If
                    sprITRDetails_Sheet1.Cells(i, 0).Text = dtPL_AOI.Rows(i)("col1").ToString
                    sprITRDetails_Sheet1.Cells(i, 1).Text = dtPL_AOI.Rows(i)("col2").ToString
                Next
            Case "PL_OthEx"
                Dim i As Int16
                For i = 0 To dtPL_OthEx.Rows.Count - 1
                    If i >= sprITRDetails_Sheet1.RowCount - 1 Then
                        sprITRDetails_Sheet1.RowCount += 1
                    End If
                    sprITRDetails_Sheet1.Cells(i, 0).Text = dtPL_OthEx.Rows(i)("col1").ToString
                    sprITRDetails_Sheet1.Cells(i, 1).Text = dtPL_OthEx.Rows(i)("col2").ToString
                Next
            Case "PL_BadD"
                Dim i As Int16
                For i = 0 To dtPL_BadD.Rows.Count - 1
                    If i >= sprITRDetails_Sheet1.RowCount - 1 Then
                        sprITRDetails_Sheet1.RowCount += 1
                    End If
                    sprITRDetails_Sheet1.Cells(i, 0).Text = dtPL_BadD.Rows(i)("col1").ToString
                    sprITRDetails_Sheet1.Cells(i, 1).Text = dtPL_BadD.Rows(i)("col2").ToString
                Next
            ' The widest category, with ten grid columns, so the grid must have at least ten
            ' columns when this tag is shown.
            Case "PL_OthBadD"
                Dim i As Int16
                For i = 0 To dtPL_OthBadD.Rows.Count - 1
                    If i >= sprITRDetails_Sheet1.RowCount - 1 Then
                        sprITRDetails_Sheet1.RowCount += 1
                    End If
                    sprITRDetails_Sheet1.Cells(i, 0).Text = dtPL_OthBadD.Rows(i)("col1").ToString
                    sprITRDetails_Sheet1.Cells(i, 1).Text = dtPL_OthBadD.Rows(i)("col2").ToString
                    sprITRDetails_Sheet1.Cells(i, 2).Text = dtPL_OthBadD.Rows(i)("col3").ToString
                    sprITRDetails_Sheet1.Cells(i, 3).Text = dtPL_OthBadD.Rows(i)("col4").ToString
                    sprITRDetails_Sheet1.Cells(i, 4).Text = dtPL_OthBadD.Rows(i)("col5").ToString
                    sprITRDetails_Sheet1.Cells(i, 5).Text = dtPL_OthBadD.Rows(i)("col6").ToString
                    ' Column seven is passed through DecodeState before display instead of being
                    ' shown as stored, so the grid text for this column can differ from the stored
                    ' col7 value.
                    sprITRDetails_Sheet1.Cells(i, 6).Text = DecodeState(dtPL_OthBadD.Rows(i)("col7").ToString)
                    sprITRDetails_Sheet1.Cells(i, 7).Text = dtPL_OthBadD.Rows(i)("col8").ToString
                    sprITRDetails_Sheet1.Cells(i, 8).Text = dtPL_OthBadD.Rows(i)("col9").ToString
                    sprITRDetails_Sheet1.Cells(i, 9).Text = dtPL_OthBadD.Rows(i)("col10").ToString
                Next
            Case "PL_44AE"
                Dim i As Int16
                For i = 0 To dtPL_44AE.Rows.Count - 1
                    If i >= sprITRDetails_Sheet1.RowCount - 1 Then
                        sprITRDetails_Sheet1.RowCount += 1
                    End If
                    sprITRDetails_Sheet1.Cells(i, 0).Text = dtPL_44AE.Rows(i)("col1").ToString
                    sprITRDetails_Sheet1.Cells(i, 1).Text = dtPL_44AE.Rows(i)("col2").ToString
                    sprITRDetails_Sheet1.Cells(i, 2).Text = dtPL_44AE.Rows(i)("col3").ToString
                    sprITRDetails_Sheet1.Cells(i, 3).Text = dtPL_44AE.Rows(i)("col4").ToString
                    sprITRDetails_Sheet1.Cells(i, 4).Text = dtPL_44AE.Rows(i)("col5").ToString
                Next
            Case "BP_Exempt"
                Dim i As Int16
                For i = 0 To dtBP_Exempt.Rows.Count - 1
                    If i >= sprITRDetails_Sheet1.RowCount - 1 Then
                        sprITRDetails_Sheet1.RowCount += 1
                    End If
                    sprITRDetails_Sheet1.Cells(i, 0).Text = dtBP_Exempt.Rows(i)("col1").ToString
                    sprITRDetails_Sheet1.Cells(i, 1).Text = dtBP_Exempt.Rows(i)("col2").ToString
                Next
        End Select
        ' Called directly with Nothing for both sender and event args, so the handler runs once
        ' after the whole bulk fill. The handler must not dereference either argument.
        sprITRDetails_Change(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Assigns every dt field that ITRDetailsLoad reads. strMode "Saved" loads each category's
    ''' stored rows. Any other value, including Nothing, gives every table the IT_TablePrint columns
    ''' together with the rows of one placeholder query.
    ''' </summary>
    Private Sub FillITRDetails(ByVal strMode As String)
        Select Case strMode
            Case "Saved"
                ' Each category is its own query on IT_TablePrint, filtered by assessee number,
                ' strAY, the fixed ITR-5 type and a Description literal. Whatever GetTable returns
                ' replaces the previous table, and a category with no stored rows shows as just
                ' the blank rows in ITRDetailsLoad.
                strsql = "Select * from IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and ITRType='" & "ITR-5" & "' and Description='LTCG_2dDed'"
                dtLTCG_2dDed = Connect.GetTable(strsql)
                strsql = "Select * from IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and ITRType='" & "ITR-5" & "' and Description='LTCG_10dDed'"
                ' Same query pattern as above; only the Description literal and the target field
                ' change from one pair of lines to the next.
                dtLTCG_9dDed = Connect.GetTable(strsql)
                strsql = "Select * from IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and ITRType='" & "ITR-5" & "' and Description='LTCG_DeemedInc'"
                dtLTCG_DeemedInc = Connect.GetTable(strsql)
                strsql = "Select * from IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and ITRType='" & "ITR-5" & "' and Description='LTCG_Land'"
                dtLTCG_Land = Connect.GetTable(strsql)
                strsql = "Select * from IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and ITRType='" & "ITR-5" & "' and Description='LTCG_LandDed'"
                dtLTCG_LandDed = Connect.GetTable(strsql)
                strsql = "Select * from IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and ITRType='" & "ITR-5" & "' and Description='STCG_DeemedCG'"
                dtSTCG_DeemedCG = Connect.GetTable(strsql)
                strsql = "Select * from IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and ITRType='" & "ITR-5" & "' and Description='STCG_6FDed'"
                dtSTCG_6FDed = Connect.GetTable(strsql)
                strsql = "Select * from IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and ITRType='" & "ITR-5" & "' and Description='STCG_LandDed'"
                dtSTCG_LandDed = Connect.GetTable(strsql)
                strsql = "Select * from IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and ITRType='" & "ITR-5" & "' and Description='STCG_Land'"
                dtSTCG_Land = Connect.GetTable(strsql)
                strsql = "Select * from IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and ITRType='" & "ITR-5" & "' and Description='PL_TR_OOR'"
                dtPL_TR_OOR = Connect.GetTable(strsql)
                strsql = "Select * from IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and ITRType='" & "ITR-5" & "' and Description='PL_TR_ODE'"
                dtPL_TR_ODE = Connect.GetTable(strsql)
                ' From here on the Description literals carry a dt prefix, for example dtPL_AOI
                ' rather than PL_AOI. Rows are found only if they were stored under those exact
                ' strings.
                strsql = "Select * from IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and ITRType='" & "ITR-5" & "' and Description='dtPL_AOI'"
                dtPL_AOI = Connect.GetTable(strsql)
                strsql = "Select * from IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and ITRType='" & "ITR-5" & "' and Description='dtPL_OthEx'"
                dtPL_OthEx = Connect.GetTable(strsql)
                strsql = "Select * from IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and ITRType='" & "ITR-5" & "' and Description='dtPL_BadD'"
                dtPL_BadD = Connect.GetTable(strsql)
                strsql = "Select * from IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and ITRType='" & "ITR-5" & "' and Description='dtPL_OthBadD'"
                dtPL_OthBadD = Connect.GetTable(strsql)
                strsql = "Select * from IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and ITRType='" & "ITR-5" & "' and Description='dtPL_44AE'"
                dtPL_44AE = Connect.GetTable(strsql)
                strsql = "Select * from IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and ITRType='" & "ITR-5" & "' and Description='dtBP_Exempt'"
                ' Last of the per-category loads; after it every dt field read by ITRDetailsLoad
                ' holds a table for the current assessee.
                dtBP_Exempt = Connect.GetTable(strsql)
            Case Else
                ' AssesseeNo is compared with the string '-1', so this query supplies the
                ' IT_TablePrint column layout for this strAY and ITR-5. Whatever rows match that
                ' key end up in every category table.
                strsql = "Select * from IT_TablePrint where AssesseeNo='-1' and AY='" & strAY & "' and ITRType='" & "ITR-5" & "'"
                dtLTCG_2dDed = Connect.GetTable(strsql)
                ' DataTable.Copy duplicates both schema and rows, so each category gets its own
                ' independent table. Rows added to one table do not appear in the others.
                dtLTCG_9dDed = dtLTCG_2dDed.Copy
                dtLTCG_DeemedInc = dtLTCG_2dDed.Copy
                dtLTCG_Land = dtLTCG_2dDed.Copy
                dtLTCG_LandDed = dtLTCG_2dDed.Copy
                dtSTCG_DeemedCG = dtLTCG_2dDed.Copy
                dtSTCG_6FDed = dtLTCG_2dDed.Copy
                dtSTCG_LandDed = dtLTCG_2dDed.Copy
                dtSTCG_Land = dtLTCG_2dDed.Copy
                dtPL_TR_OOR = dtLTCG_2dDed.Copy
                dtPL_TR_ODE = dtLTCG_2dDed.Copy
                dtPL_AOI = dtLTCG_2dDed.Copy
                dtPL_OthEx = dtLTCG_2dDed.Copy
                dtPL_BadD = dtLTCG_2dDed.Copy
                dtPL_OthBadD = dtLTCG_2dDed.Copy
                dtPL_44AE = dtLTCG_2dDed.Copy
                ' The placeholder result stays in dtLTCG_2dDed itself, so the first category uses
                ' the original table while the other sixteen use copies.
                dtBP_Exempt = dtLTCG_2dDed.Copy
        End Select
    End Sub
    ''' <summary>
    ''' Fits the spread controls on one tab page to that page, keyed by the page index passed in.
    ''' Widths are set to the page width minus 50 and heights to the page height minus 30. For
    ''' example, a TabPage1 800 pixels wide gives sprUnlisted a width of 750. Any index with no
    ''' case, such as 1, leaves every control unchanged.
    ''' </summary>
    Private Sub SetSpreadWidth(ByVal intSheetNo As Short)
        Select Case intSheetNo
            ' Index 0 maps to TabPage1 and index 24 to TabPage12, so the sheet number passed in is
            ' not the tab page number.
            Case 0
                sprUnlisted.Width = TabPage1.Width - 50
            ' Tabs 5 and 11 adjust Height rather than Width, so those spreads keep their designed
            ' width and only change size vertically.
            Case 5
                sprOI.Height = TabPage26.Height - 30
            Case 11
                sprSchBP.Height = TabPage8.Height - 30
            ' Both TDS spreads on TabPage12 get the same width from one page measurement.
            Case 24
                sprTDS26QB.Width = TabPage12.Width - 50
                sprTDS16A.Width = TabPage12.Width - 50

            ' All ten FA schedule spreads share TabPage18 and are each sized from its width, so
            ' calling with 26 refits all of them together to the same width.
            Case 26
                sprSchITR2FAA.Width = TabPage18.Width - 50
                sprSchITR2FA2.Width = TabPage18.Width - 50
                sprSchITR2FA3.Width = TabPage18.Width - 50
                sprSchITR2FA4.Width = TabPage18.Width - 50

                sprITR2SchFAB.Width = TabPage18.Width - 50
                sprITR2SchFAC.Width = TabPage18.Width - 50
                sprITR2SchFAD.Width = TabPage18.Width - 50
                sprITR2SchFAE.Width = TabPage18.Width - 50
                sprITR2SchFAF.Width = TabPage18.Width - 50
                sprITR2SchFAG.Width = TabPage18.Width - 50
        End Select

    End Sub

End Class
