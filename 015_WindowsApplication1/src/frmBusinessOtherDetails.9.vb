' Fills bookmarks in a Word document with the values from the form's spreadsheet. WordOI moves the
' caller's bookmark navigator to each named bookmark in turn. At each one it inserts either the
' displayed text of a cell in the fifth column (index 4) of sprOI_Sheet1, or a check mark chosen
' by comparing such a cell with a fixed word. The caller's character format is applied to every
' insertion. The header line comes from shared values on BriteRexMain rather than from the sheet,
' and nothing here saves or closes the document, so the caller must prepare the navigator and
' format beforehand and persist the result afterwards.
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.DLS
Partial Public Class frmBusinessOtherDetails
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grid view whose rows are read by fixed index, one row per bookmark, so inserting, deleting
    ''' or reordering rows in the sheet shifts every later bookmark's value. Declared WithEvents so
    ''' other parts of the partial class can attach Handles clauses to it.
    ''' </summary>
    Friend WithEvents sprOI_Sheet1 As FarPoint.Win.Spread.SheetView

#Region "Wordddd"
    ''' <summary>
    ''' Writes every schedule field in one pass, in top-to-bottom sheet order. The three parameters
    ''' are ByRef but never reassigned, so the caller's references are unchanged, and document is
    ''' not used in the body. All writes go through the navigator, which must already be attached to
    ''' the target document for MoveToBookmark to find anything.
    ''' </summary>
    Private Sub WordOI(ByRef bookmarkNavigator As BookmarksNavigator, ByRef characterformat As WCharacterFormat, ByRef document As WordDocument)
        ' With On Error Resume Next, any failing statement is skipped and the next one runs, for
        ' example a bookmark absent from the template or a cell index past the sheet's end. Errors
        ' therefore never reach the caller, and a partly filled document can result without any
        ' signal.
        On Error Resume Next
        'Assessee Name
        bookmarkNavigator.MoveToBookmark("Name")
        ' Name, status in parentheses and assessment year are joined with no spaces: name "ABC",
        ' status "Firm" and year value "X" give "ABC(Firm)AY-X".
        bookmarkNavigator.InsertText(BriteRexMain.strAssesseeName & "(" & BriteRexMain.strAssesseeStatus & ")" & "AY-" & BriteRexMain.strAY).ApplyCharacterFormat(characterformat)

        'Accounting Method = Select Either Mercantile or Cash
        If sprOI_Sheet1.Cells(0, 4).Text = "Mercantile" Then
            ' The test is an exact string match on cell (0,4); any other text, including a blank
            ' cell, goes to the Else branch, so an unfilled sheet still ticks Cash.
            bookmarkNavigator.MoveToBookmark("SchOITickMercantile")
            ' Only the chosen bookmark of the pair receives the mark; the other is left exactly as
            ' the template has it.
            bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat)
        Else
            bookmarkNavigator.MoveToBookmark("SchOITickCash")
            ' InsertText returns the range it just inserted, so ApplyCharacterFormat formats only
            ' the new text and leaves the surrounding template text untouched.
            bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat)
        End If

        'Whether books of account are prescribed unders sec 44AA(1)=
        If sprOI_Sheet1.Cells(1, 4).Text = "Yes" Then
            ' Cell (1,4) drives this Yes/No pair the same way: only the exact text "Yes" ticks
            ' Yes, so "Y" or a blank cell ticks No.
            bookmarkNavigator.MoveToBookmark("SchOITickYes")
            bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat)
        Else
            bookmarkNavigator.MoveToBookmark("SchOITickNo")
            bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat)
        End If
        'Whether profits estimated u/s 44AF made=
        If sprOI_Sheet1.Cells(7, 4).Text = "Yes" Then
            ' Row 7 is read only for this tick pair and its text is inserted nowhere else, which
            ' is why the plain-value run below goes from row 6 (4b) straight to row 8 (4d).
            bookmarkNavigator.MoveToBookmark("SchOI4cYes")
            bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat)
        Else
            bookmarkNavigator.MoveToBookmark("SchOI4cNo")
            bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat)
        End If
        '3a
        bookmarkNavigator.MoveToBookmark("SchOI3a")
        ' From here each pair of lines moves to one bookmark and inserts one cell's displayed
        ' text. Rows 2 and 3 feed 3a and 3b; row 4 is never read, and similar single unread rows
        ' come before most later groups (rows 10, 17, 37, 48, 60, 67, 78, 89 and 99).
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(2, 4).Text).ApplyCharacterFormat(characterformat)
        '3b
        bookmarkNavigator.MoveToBookmark("SchOI3b")
        ' InsertText adds text at the bookmark position rather than replacing what is there, so
        ' running this method twice on the same document would place each value twice.
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(3, 4).Text).ApplyCharacterFormat(characterformat)
        '4a
        bookmarkNavigator.MoveToBookmark("SchOI4a")
        ' 4a and 4b read rows 5 and 6; 4c was settled above from row 7.
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(5, 4).Text).ApplyCharacterFormat(characterformat)
        '4b
        bookmarkNavigator.MoveToBookmark("SchOI4b")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(6, 4).Text).ApplyCharacterFormat(characterformat)
        '4d
        bookmarkNavigator.MoveToBookmark("SchOI4d")
        ' 4d and 4e resume at rows 8 and 9, after the row consumed by the 4c tick.
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(8, 4).Text).ApplyCharacterFormat(characterformat)
        '4e
        bookmarkNavigator.MoveToBookmark("SchOI4e")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(9, 4).Text).ApplyCharacterFormat(characterformat)
        '5a
        bookmarkNavigator.MoveToBookmark("SchOI5a")
        ' Section 5 covers rows 11 to 16 for items a to f, after the unread row 10.
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(11, 4).Text).ApplyCharacterFormat(characterformat)
        '5b
        bookmarkNavigator.MoveToBookmark("SchOI5b")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(12, 4).Text).ApplyCharacterFormat(characterformat)
        '5c
        bookmarkNavigator.MoveToBookmark("SchOI5c")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(13, 4).Text).ApplyCharacterFormat(characterformat)
        '5d
        bookmarkNavigator.MoveToBookmark("SchOI5d")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(14, 4).Text).ApplyCharacterFormat(characterformat)
        '5e
        bookmarkNavigator.MoveToBookmark("SchOI5e")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(15, 4).Text).ApplyCharacterFormat(characterformat)
        '5f
        bookmarkNavigator.MoveToBookmark("SchOI5f")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(16, 4).Text).ApplyCharacterFormat(characterformat)
        '6a
        bookmarkNavigator.MoveToBookmark("SchOI6a")
        ' Section 6 runs a to s over consecutive rows 18 to 36, so row = 18 + the letter's
        ' zero-based position: 6f (offset 5) reads row 23 and 6s (offset 18) reads row 36.
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(18, 4).Text).ApplyCharacterFormat(characterformat)
        '6b
        bookmarkNavigator.MoveToBookmark("SchOI6b")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(19, 4).Text).ApplyCharacterFormat(characterformat)
        '6c
        bookmarkNavigator.MoveToBookmark("SchOI6c")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(20, 4).Text).ApplyCharacterFormat(characterformat)
        '6d
        bookmarkNavigator.MoveToBookmark("SchOI6d")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(21, 4).Text).ApplyCharacterFormat(characterformat)

        '6e
        bookmarkNavigator.MoveToBookmark("SchOI6e")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(22, 4).Text).ApplyCharacterFormat(characterformat)

        '6f
        bookmarkNavigator.MoveToBookmark("SchOI6f")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(23, 4).Text).ApplyCharacterFormat(characterformat)

        '6g
        bookmarkNavigator.MoveToBookmark("SchOI6g")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(24, 4).Text).ApplyCharacterFormat(characterformat)

        '6h
        bookmarkNavigator.MoveToBookmark("SchOI6h")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(25, 4).Text).ApplyCharacterFormat(characterformat)

        '6i
        bookmarkNavigator.MoveToBookmark("SchOI6i")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(26, 4).Text).ApplyCharacterFormat(characterformat)

        '6j
        bookmarkNavigator.MoveToBookmark("SchOI6j")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(27, 4).Text).ApplyCharacterFormat(characterformat)

        '6k
        bookmarkNavigator.MoveToBookmark("SchOI6k")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(28, 4).Text).ApplyCharacterFormat(characterformat)

        '6L
        bookmarkNavigator.MoveToBookmark("SchOI6l")
        ' The target is decided by the bookmark string "SchOI6l" in lower case, not by the label
        ' above; bookmark names must match the template exactly.
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(29, 4).Text).ApplyCharacterFormat(characterformat)

        '6m
        bookmarkNavigator.MoveToBookmark("SchOI6m")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(30, 4).Text).ApplyCharacterFormat(characterformat)

        '6n
        bookmarkNavigator.MoveToBookmark("SchOI6n")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(31, 4).Text).ApplyCharacterFormat(characterformat)

        '6o 
        bookmarkNavigator.MoveToBookmark("SchOI6o")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(32, 4).Text).ApplyCharacterFormat(characterformat)

        '6p
        bookmarkNavigator.MoveToBookmark("SchOI6p")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(33, 4).Text).ApplyCharacterFormat(characterformat)

        '6q
        bookmarkNavigator.MoveToBookmark("SchOI6q")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(34, 4).Text).ApplyCharacterFormat(characterformat)

        '6r
        bookmarkNavigator.MoveToBookmark("SchOI6r")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(35, 4).Text).ApplyCharacterFormat(characterformat)

        '6s
        bookmarkNavigator.MoveToBookmark("SchOI6s")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(36, 4).Text).ApplyCharacterFormat(characterformat)

        '7a
        bookmarkNavigator.MoveToBookmark("SchOI7a")
        ' Section 7 uses rows 38 to 47, after the unread row 37; 7j is the tenth item and reads
        ' row 47.
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(38, 4).Text).ApplyCharacterFormat(characterformat)

        '7b
        bookmarkNavigator.MoveToBookmark("SchOI7b")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(39, 4).Text).ApplyCharacterFormat(characterformat)

        '7c
        bookmarkNavigator.MoveToBookmark("SchOI7c")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(40, 4).Text).ApplyCharacterFormat(characterformat)

        '7d
        bookmarkNavigator.MoveToBookmark("SchOI7d")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(41, 4).Text).ApplyCharacterFormat(characterformat)

        '7e
        bookmarkNavigator.MoveToBookmark("SchOI7e")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(42, 4).Text).ApplyCharacterFormat(characterformat)

        '7f
        bookmarkNavigator.MoveToBookmark("SchOI7f")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(43, 4).Text).ApplyCharacterFormat(characterformat)

        '7g
        bookmarkNavigator.MoveToBookmark("SchOI7g")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(44, 4).Text).ApplyCharacterFormat(characterformat)

        '7h
        bookmarkNavigator.MoveToBookmark("SchOI7h")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(45, 4).Text).ApplyCharacterFormat(characterformat)

        '7i
        bookmarkNavigator.MoveToBookmark("SchOI7i")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(46, 4).Text).ApplyCharacterFormat(characterformat)

        '7j
        bookmarkNavigator.MoveToBookmark("SchOI7j")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(47, 4).Text).ApplyCharacterFormat(characterformat)

        '8Aa
        bookmarkNavigator.MoveToBookmark("SchOI8Aa")
        ' Section 8A covers rows 49 to 58 for items a to j, starting after the unread row 48.
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(49, 4).Text).ApplyCharacterFormat(characterformat)

        '8Ab
        bookmarkNavigator.MoveToBookmark("SchOI8Ab")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(50, 4).Text).ApplyCharacterFormat(characterformat)

        '8Ac
        bookmarkNavigator.MoveToBookmark("SchOI8Ac")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(51, 4).Text).ApplyCharacterFormat(characterformat)

        '8Ad
        bookmarkNavigator.MoveToBookmark("SchOI8Ad")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(52, 4).Text).ApplyCharacterFormat(characterformat)

        '8Ae
        bookmarkNavigator.MoveToBookmark("SchOI8Ae")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(53, 4).Text).ApplyCharacterFormat(characterformat)

        '8Af
        bookmarkNavigator.MoveToBookmark("SchOI8Af")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(54, 4).Text).ApplyCharacterFormat(characterformat)

        '8Ag
        bookmarkNavigator.MoveToBookmark("SchOI8Ag")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(55, 4).Text).ApplyCharacterFormat(characterformat)

        '8Ah
        bookmarkNavigator.MoveToBookmark("SchOI8Ah")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(56, 4).Text).ApplyCharacterFormat(characterformat)

        '8Ai
        bookmarkNavigator.MoveToBookmark("SchOI8Ai")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(57, 4).Text).ApplyCharacterFormat(characterformat)

        '8Aj
        bookmarkNavigator.MoveToBookmark("SchOI8Aj")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(58, 4).Text).ApplyCharacterFormat(characterformat)

        '8B
        bookmarkNavigator.MoveToBookmark("SchOI8B")
        ' 8B reads row 59, directly after 8Aj, with no skipped row between the two groups.
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(59, 4).Text).ApplyCharacterFormat(characterformat)

        '9a
        bookmarkNavigator.MoveToBookmark("SchOI9a")
        ' Section 9 covers rows 61 to 66 for items a to f, after the unread row 60.
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(61, 4).Text).ApplyCharacterFormat(characterformat)

        '9b
        bookmarkNavigator.MoveToBookmark("SchOI9b")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(62, 4).Text).ApplyCharacterFormat(characterformat)

        '9c
        bookmarkNavigator.MoveToBookmark("SchOI9c")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(63, 4).Text).ApplyCharacterFormat(characterformat)

        '9d
        bookmarkNavigator.MoveToBookmark("SchOI9d")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(64, 4).Text).ApplyCharacterFormat(characterformat)

        '9e
        bookmarkNavigator.MoveToBookmark("SchOI9e")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(65, 4).Text).ApplyCharacterFormat(characterformat)

        '9f
        bookmarkNavigator.MoveToBookmark("SchOI9f")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(66, 4).Text).ApplyCharacterFormat(characterformat)

        '10a
        bookmarkNavigator.MoveToBookmark("SchOI10a")
        ' Section 10 covers rows 68 to 77 for ten items, starting after the unread row 67.
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(68, 4).Text).ApplyCharacterFormat(characterformat)

        '10b
        bookmarkNavigator.MoveToBookmark("SchOI10b")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(69, 4).Text).ApplyCharacterFormat(characterformat)

        '10c
        bookmarkNavigator.MoveToBookmark("SchOI10c")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(70, 4).Text).ApplyCharacterFormat(characterformat)

        '10d
        bookmarkNavigator.MoveToBookmark("SchOI10d")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(71, 4).Text).ApplyCharacterFormat(characterformat)

        '10da
        bookmarkNavigator.MoveToBookmark("SchOI10da")
        ' The extra item 10da takes row 72, between 10d and 10e. Because of it, 10e reads row 73
        ' instead of 72, and every later letter in this section is shifted down one row.
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(72, 4).Text).ApplyCharacterFormat(characterformat)

        '10e
        bookmarkNavigator.MoveToBookmark("SchOI10e")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(73, 4).Text).ApplyCharacterFormat(characterformat)

        '10f
        bookmarkNavigator.MoveToBookmark("SchOI10f")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(74, 4).Text).ApplyCharacterFormat(characterformat)

        '10g
        bookmarkNavigator.MoveToBookmark("SchOI10g")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(75, 4).Text).ApplyCharacterFormat(characterformat)

        '10h
        bookmarkNavigator.MoveToBookmark("SchOI10h")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(76, 4).Text).ApplyCharacterFormat(characterformat)

        '10i
        bookmarkNavigator.MoveToBookmark("SchOI10i")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(77, 4).Text).ApplyCharacterFormat(characterformat)

        '11a
        bookmarkNavigator.MoveToBookmark("SchOI11a")
        ' Section 11 repeats the layout of section 10: rows 79 to 88, with 11da at row 83 pushing
        ' 11e to 11i down one row.
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(79, 4).Text).ApplyCharacterFormat(characterformat)

        '11b
        bookmarkNavigator.MoveToBookmark("SchOI11b")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(80, 4).Text).ApplyCharacterFormat(characterformat)

        '11c
        bookmarkNavigator.MoveToBookmark("SchOI11c")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(81, 4).Text).ApplyCharacterFormat(characterformat)

        '11d
        bookmarkNavigator.MoveToBookmark("SchOI11d")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(82, 4).Text).ApplyCharacterFormat(characterformat)

        '11da
        bookmarkNavigator.MoveToBookmark("SchOI11da")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(83, 4).Text).ApplyCharacterFormat(characterformat)

        '11e
        bookmarkNavigator.MoveToBookmark("SchOI11e")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(84, 4).Text).ApplyCharacterFormat(characterformat)

        '11f
        bookmarkNavigator.MoveToBookmark("SchOI11f")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(85, 4).Text).ApplyCharacterFormat(characterformat)

        '11g
        bookmarkNavigator.MoveToBookmark("SchOI11g")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(86, 4).Text).ApplyCharacterFormat(characterformat)

        '11h
        bookmarkNavigator.MoveToBookmark("SchOI11h")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(87, 4).Text).ApplyCharacterFormat(characterformat)

        '11i
        bookmarkNavigator.MoveToBookmark("SchOI11i")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(88, 4).Text).ApplyCharacterFormat(characterformat)

        '12a
        bookmarkNavigator.MoveToBookmark("SchOI12a")
        ' Section 12 covers rows 90 to 98 for nine items a to i, after the unread row 89.
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(90, 4).Text).ApplyCharacterFormat(characterformat)

        '12b
        bookmarkNavigator.MoveToBookmark("SchOI12b")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(91, 4).Text).ApplyCharacterFormat(characterformat)

        '12c
        bookmarkNavigator.MoveToBookmark("SchOI12c")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(92, 4).Text).ApplyCharacterFormat(characterformat)

        '12d
        bookmarkNavigator.MoveToBookmark("SchOI12d")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(93, 4).Text).ApplyCharacterFormat(characterformat)

        '12e
        bookmarkNavigator.MoveToBookmark("SchOI12e")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(94, 4).Text).ApplyCharacterFormat(characterformat)

        '12f
        bookmarkNavigator.MoveToBookmark("SchOI12f")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(95, 4).Text).ApplyCharacterFormat(characterformat)

        '12g
        bookmarkNavigator.MoveToBookmark("SchOI12g")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(96, 4).Text).ApplyCharacterFormat(characterformat)

        '12h
        bookmarkNavigator.MoveToBookmark("SchOI12h")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(97, 4).Text).ApplyCharacterFormat(characterformat)

        '12i
        bookmarkNavigator.MoveToBookmark("SchOI12i")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(98, 4).Text).ApplyCharacterFormat(characterformat)

        '13i
        bookmarkNavigator.MoveToBookmark("SchOI13i")
        ' 13i and 13ii read rows 100 and 101, after the unread row 99.
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(100, 4).Text).ApplyCharacterFormat(characterformat)

        '13ii
        bookmarkNavigator.MoveToBookmark("SchOI13ii")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(101, 4).Text).ApplyCharacterFormat(characterformat)

        '14
        bookmarkNavigator.MoveToBookmark("SchOI14")
        ' Items 14, 15 and 16 follow at rows 102, 103 and 104 with no gaps, so this tail of the
        ' sheet has no spacer rows.
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(102, 4).Text).ApplyCharacterFormat(characterformat)

        '15
        bookmarkNavigator.MoveToBookmark("SchOI15")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(103, 4).Text).ApplyCharacterFormat(characterformat)

        '16
        bookmarkNavigator.MoveToBookmark("SchOI16")
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(104, 4).Text).ApplyCharacterFormat(characterformat)

        'TPSA Yes/No
        If sprOI_Sheet1.Cells(105, 4).Text = "Yes" Then
            ' Row 105 decides the TPSA pair: the exact text "Yes" ticks Yes, and anything else,
            ' including a blank cell, ticks No.
            bookmarkNavigator.MoveToBookmark("TPSAYes")
            bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat)
        Else
            bookmarkNavigator.MoveToBookmark("TPSANo")
            bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat)
        End If
        'If Transfer Price report is yes then mentioned form number
        bookmarkNavigator.MoveToBookmark("TPSA")
        ' The same cell (105,4) is then written again as plain text, so the TPSA bookmark receives
        ' exactly the value that decided the tick, "Yes" for a Yes answer. This is the last write;
        ' a failure here still leaves all earlier insertions in place.
        bookmarkNavigator.InsertText(sprOI_Sheet1.Cells(105, 4).Text).ApplyCharacterFormat(characterformat)

    End Sub
#End Region
End Class
