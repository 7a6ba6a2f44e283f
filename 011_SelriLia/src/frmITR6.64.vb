' Fills the Part A balance-sheet fields of the preview report from the form's spreadsheet grids
' before the report is shown. A single routine reads column 5 of sprBalanceSheet_Sheet1 row by
' row. It hands each cell's value, with the name of a report text object, to SetCrText against
' ReportToPreview. Most report names follow the rule txtBLn takes row n - 1. The rows of
' sprBSDetails_Sheet1 decide whether the report shows one summary object or up to two itemised
' detail lines. ReportToPreview must already hold a report definition containing these object
' names when the routine runs, because it only writes into existing objects and never loads or
' refreshes the report.
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

#Region " PREVIEW "

    ''' <summary>
    ''' Copies every Part A figure into the report in one pass and returns nothing; the caller is
    ''' left to display or print ReportToPreview afterwards.
    ''' </summary>
    Private Sub PreviewPartABS()
        'Preview PART A
        On Error Resume Next
        ' Column index 5 of the balance-sheet grid holds every amount sent to the report; changing
        ' this one value moves all the reads below to another column at once.
        Dim xval As Integer = 5

        ' txtAuthorised is the only field here whose name does not carry its row number; it takes
        ' row 3, the row just above the first numbered line.
        SetCrText(ReportToPreview, "txtAuthorised", sprBalanceSheet_Sheet1.Cells(3, xval).Value)
        ' From here the report name encodes the row: txtBL5 reads row 4, txtBL6 row 5, and so on.
        ' When adding a field, use row = number in the name minus one.
        SetCrText(ReportToPreview, "txtBL5", sprBalanceSheet_Sheet1.Cells(4, xval).Value)
        SetCrText(ReportToPreview, "txtBL6", sprBalanceSheet_Sheet1.Cells(5, xval).Value)
        SetCrText(ReportToPreview, "txtBL7", sprBalanceSheet_Sheet1.Cells(6, xval).Value)
        SetCrText(ReportToPreview, "txtBL9", sprBalanceSheet_Sheet1.Cells(8, xval).Value)
        SetCrText(ReportToPreview, "txtBL10", sprBalanceSheet_Sheet1.Cells(9, xval).Value)
        SetCrText(ReportToPreview, "txtBL11", sprBalanceSheet_Sheet1.Cells(10, xval).Value)
        SetCrText(ReportToPreview, "txtBL12", sprBalanceSheet_Sheet1.Cells(11, xval).Value)
        SetCrText(ReportToPreview, "txtBL13", sprBalanceSheet_Sheet1.Cells(12, xval).Value)
        SetCrText(ReportToPreview, "txtBL14", sprBalanceSheet_Sheet1.Cells(13, xval).Value)

        ' NonEmptyRowCount is the number of rows in the details grid holding data. With 0, 1 or 2
        ' rows the entries are printed individually; with 3 or more the separate summary object is
        ' shown instead.
        If sprBSDetails_Sheet1.NonEmptyRowCount < 3 Then
            ' Hiding txtBSDetails keeps it from printing alongside the individual detail lines
            ' filled just below.
            ReportToPreview.ReportDefinition.ReportObjects("txtBSDetails").ObjectFormat.EnableSuppress = True
            ' Rows 0 to count - 1 are read, so the detail rows are expected to sit at the top of
            ' the grid with no blank rows between them. For a count of 2, i runs 0 and 1, filling
            ' txtOtherDetails1/txtOtherAmt1 from row 0 and txtOtherDetails2/txtOtherAmt2 from row
            ' 1. For a count of 0 the range is 0 to -1 and the loop body never runs.
            For i As Int16 = 0 To sprBSDetails_Sheet1.NonEmptyRowCount - 1
                ' The report names are numbered from 1, hence i + 1, while grid rows start at 0.
                ' Column 0 supplies the description, read as its displayed text rather than its
                ' raw value.
                SetCrText(ReportToPreview, "txtOtherDetails" & CStr(i + 1), sprBSDetails_Sheet1.Cells(i, 0).Text)
                ' Column 1 supplies the amount, also taken as displayed text, so any number
                ' formatting set on that grid cell carries into the report.
                SetCrText(ReportToPreview, "txtOtherAmt" & CStr(i + 1), sprBSDetails_Sheet1.Cells(i, 1).Text)
            Next i
        Else
            ' With three or more detail rows, txtBSDetails is made visible, and the
            ' txtOtherDetails/txtOtherAmt objects receive nothing from this routine.
            ReportToPreview.ReportDefinition.ReportObjects("txtBSDetails").ObjectFormat.EnableSuppress = False
        End If
        ' The numbered balance-sheet fields resume after the details block. The same
        ' name-minus-one rule holds: txtBL15 reads row 14.
        SetCrText(ReportToPreview, "txtBL15", sprBalanceSheet_Sheet1.Cells(14, xval).Value)
        SetCrText(ReportToPreview, "txtBL16", sprBalanceSheet_Sheet1.Cells(15, xval).Value)
        SetCrText(ReportToPreview, "txtBL17", sprBalanceSheet_Sheet1.Cells(16, xval).Value)
        SetCrText(ReportToPreview, "txtBL18", sprBalanceSheet_Sheet1.Cells(17, xval).Value)
        SetCrText(ReportToPreview, "txtBL19", sprBalanceSheet_Sheet1.Cells(18, xval).Value)

        ' Row 19 is not copied, so the next field jumps to txtBL21 reading row 20. Each gap in the
        ' numbering below likewise means that row of column 5 never reaches the report.
        SetCrText(ReportToPreview, "txtBL21", sprBalanceSheet_Sheet1.Cells(20, xval).Value)
        SetCrText(ReportToPreview, "txtBL22", sprBalanceSheet_Sheet1.Cells(21, xval).Value)
        SetCrText(ReportToPreview, "txtBL23", sprBalanceSheet_Sheet1.Cells(22, xval).Value)

        ' Rows 23 to 25 are passed over; copying restarts at row 26 for txtBL27.
        SetCrText(ReportToPreview, "txtBL27", sprBalanceSheet_Sheet1.Cells(26, xval).Value)
        SetCrText(ReportToPreview, "txtBL28", sprBalanceSheet_Sheet1.Cells(27, xval).Value)
        SetCrText(ReportToPreview, "txtBL29", sprBalanceSheet_Sheet1.Cells(28, xval).Value)
        ' Rows 29 and 31 are not read; txtBL31 takes row 30 and txtBL33 takes row 32.
        SetCrText(ReportToPreview, "txtBL31", sprBalanceSheet_Sheet1.Cells(30, xval).Value)
        SetCrText(ReportToPreview, "txtBL33", sprBalanceSheet_Sheet1.Cells(32, xval).Value)
        SetCrText(ReportToPreview, "txtBL34", sprBalanceSheet_Sheet1.Cells(33, xval).Value)
        SetCrText(ReportToPreview, "txtBL35", sprBalanceSheet_Sheet1.Cells(34, xval).Value)
        SetCrText(ReportToPreview, "txtBL36", sprBalanceSheet_Sheet1.Cells(35, xval).Value)
        SetCrText(ReportToPreview, "txtBL37", sprBalanceSheet_Sheet1.Cells(36, xval).Value)
        SetCrText(ReportToPreview, "txtBL38", sprBalanceSheet_Sheet1.Cells(37, xval).Value)
        SetCrText(ReportToPreview, "txtBL39", sprBalanceSheet_Sheet1.Cells(38, xval).Value)
        SetCrText(ReportToPreview, "txtBL40", sprBalanceSheet_Sheet1.Cells(39, xval).Value)
        SetCrText(ReportToPreview, "txtBL41", sprBalanceSheet_Sheet1.Cells(40, xval).Value)
        SetCrText(ReportToPreview, "txtBL42", sprBalanceSheet_Sheet1.Cells(41, xval).Value)
        SetCrText(ReportToPreview, "txtBL43", sprBalanceSheet_Sheet1.Cells(42, xval).Value)
        SetCrText(ReportToPreview, "txtBL44", sprBalanceSheet_Sheet1.Cells(43, xval).Value)
        ' Row 44 is skipped, so txtBL46 takes row 45.
        SetCrText(ReportToPreview, "txtBL46", sprBalanceSheet_Sheet1.Cells(45, xval).Value)
        SetCrText(ReportToPreview, "txtBL47", sprBalanceSheet_Sheet1.Cells(46, xval).Value)
        SetCrText(ReportToPreview, "txtBL48", sprBalanceSheet_Sheet1.Cells(47, xval).Value)

        ' Row 48 is not read; copying resumes at row 49.
        SetCrText(ReportToPreview, "txtBL50", sprBalanceSheet_Sheet1.Cells(49, xval).Value)
        SetCrText(ReportToPreview, "txtBL51", sprBalanceSheet_Sheet1.Cells(50, xval).Value)
        SetCrText(ReportToPreview, "txtBL52", sprBalanceSheet_Sheet1.Cells(51, xval).Value)
        SetCrText(ReportToPreview, "txtBL53", sprBalanceSheet_Sheet1.Cells(52, xval).Value)
        ' Rows 53 to 55 are passed over, so txtBL57 reads row 56.
        SetCrText(ReportToPreview, "txtBL57", sprBalanceSheet_Sheet1.Cells(56, xval).Value)
        SetCrText(ReportToPreview, "txtBL58", sprBalanceSheet_Sheet1.Cells(57, xval).Value)
        SetCrText(ReportToPreview, "txtBL59", sprBalanceSheet_Sheet1.Cells(58, xval).Value)
        SetCrText(ReportToPreview, "txtBL60", sprBalanceSheet_Sheet1.Cells(59, xval).Value)
        SetCrText(ReportToPreview, "txtBL61", sprBalanceSheet_Sheet1.Cells(60, xval).Value)
        SetCrText(ReportToPreview, "txtBL62", sprBalanceSheet_Sheet1.Cells(61, xval).Value)
        SetCrText(ReportToPreview, "txtBL63", sprBalanceSheet_Sheet1.Cells(62, xval).Value)
        SetCrText(ReportToPreview, "txtBL64", sprBalanceSheet_Sheet1.Cells(63, xval).Value)
        SetCrText(ReportToPreview, "txtBL65", sprBalanceSheet_Sheet1.Cells(64, xval).Value)
        SetCrText(ReportToPreview, "txtBL66", sprBalanceSheet_Sheet1.Cells(65, xval).Value)

        SetCrText(ReportToPreview, "txtBL68", sprBalanceSheet_Sheet1.Cells(67, xval).Value)
        SetCrText(ReportToPreview, "txtBL69", sprBalanceSheet_Sheet1.Cells(68, xval).Value)
        SetCrText(ReportToPreview, "txtBL70", sprBalanceSheet_Sheet1.Cells(69, xval).Value)

        SetCrText(ReportToPreview, "txtBL72", sprBalanceSheet_Sheet1.Cells(71, xval).Value)
        SetCrText(ReportToPreview, "txtBL73", sprBalanceSheet_Sheet1.Cells(72, xval).Value)
        SetCrText(ReportToPreview, "txtBL74", sprBalanceSheet_Sheet1.Cells(73, xval).Value)
        SetCrText(ReportToPreview, "txtBL75", sprBalanceSheet_Sheet1.Cells(74, xval).Value)
        SetCrText(ReportToPreview, "txtBL76", sprBalanceSheet_Sheet1.Cells(75, xval).Value)
        SetCrText(ReportToPreview, "txtBL77", sprBalanceSheet_Sheet1.Cells(76, xval).Value)
        SetCrText(ReportToPreview, "txtBL78", sprBalanceSheet_Sheet1.Cells(77, xval).Value)
        SetCrText(ReportToPreview, "txtBL79", sprBalanceSheet_Sheet1.Cells(78, xval).Value)
        SetCrText(ReportToPreview, "txtBL80", sprBalanceSheet_Sheet1.Cells(79, xval).Value)
        SetCrText(ReportToPreview, "txtBL81", sprBalanceSheet_Sheet1.Cells(80, xval).Value)
        SetCrText(ReportToPreview, "txtBL82", sprBalanceSheet_Sheet1.Cells(81, xval).Value)

        SetCrText(ReportToPreview, "txtBL84", sprBalanceSheet_Sheet1.Cells(83, xval).Value)
        SetCrText(ReportToPreview, "txtBL85", sprBalanceSheet_Sheet1.Cells(84, xval).Value)
        SetCrText(ReportToPreview, "txtBL86", sprBalanceSheet_Sheet1.Cells(85, xval).Value)
        SetCrText(ReportToPreview, "txtBL87", sprBalanceSheet_Sheet1.Cells(86, xval).Value)
        SetCrText(ReportToPreview, "txtBL88", sprBalanceSheet_Sheet1.Cells(87, xval).Value)
        SetCrText(ReportToPreview, "txtBL89", sprBalanceSheet_Sheet1.Cells(88, xval).Value)
        SetCrText(ReportToPreview, "txtBL90", sprBalanceSheet_Sheet1.Cells(89, xval).Value)
        SetCrText(ReportToPreview, "txtBL91", sprBalanceSheet_Sheet1.Cells(90, xval).Value)
        SetCrText(ReportToPreview, "txtBL92", sprBalanceSheet_Sheet1.Cells(91, xval).Value)

        ' After row 91 the reads jump to row 96, leaving rows 92 to 95 out of the report.
        SetCrText(ReportToPreview, "txtBL97", sprBalanceSheet_Sheet1.Cells(96, xval).Value)
        SetCrText(ReportToPreview, "txtBL98", sprBalanceSheet_Sheet1.Cells(97, xval).Value)
        SetCrText(ReportToPreview, "txtBL99", sprBalanceSheet_Sheet1.Cells(98, xval).Value)
        SetCrText(ReportToPreview, "txtBL100", sprBalanceSheet_Sheet1.Cells(99, xval).Value)

        SetCrText(ReportToPreview, "txtBL102", sprBalanceSheet_Sheet1.Cells(101, xval).Value)
        SetCrText(ReportToPreview, "txtBL103", sprBalanceSheet_Sheet1.Cells(102, xval).Value)
        SetCrText(ReportToPreview, "txtBL104", sprBalanceSheet_Sheet1.Cells(103, xval).Value)
        SetCrText(ReportToPreview, "txtBL105", sprBalanceSheet_Sheet1.Cells(104, xval).Value)
        SetCrText(ReportToPreview, "txtBL106", sprBalanceSheet_Sheet1.Cells(105, xval).Value)
        SetCrText(ReportToPreview, "txtBL107", sprBalanceSheet_Sheet1.Cells(106, xval).Value)
        SetCrText(ReportToPreview, "txtBL108", sprBalanceSheet_Sheet1.Cells(107, xval).Value)

        SetCrText(ReportToPreview, "txtBL110", sprBalanceSheet_Sheet1.Cells(109, xval).Value)

        SetCrText(ReportToPreview, "txtBL112", sprBalanceSheet_Sheet1.Cells(111, xval).Value)
        SetCrText(ReportToPreview, "txtBL113", sprBalanceSheet_Sheet1.Cells(112, xval).Value)
        SetCrText(ReportToPreview, "txtBL114", sprBalanceSheet_Sheet1.Cells(113, xval).Value)
        SetCrText(ReportToPreview, "txtBL115", sprBalanceSheet_Sheet1.Cells(114, xval).Value)
        SetCrText(ReportToPreview, "txtBL116", sprBalanceSheet_Sheet1.Cells(115, xval).Value)
        SetCrText(ReportToPreview, "txtBL117", sprBalanceSheet_Sheet1.Cells(116, xval).Value)
        SetCrText(ReportToPreview, "txtBL118", sprBalanceSheet_Sheet1.Cells(117, xval).Value)
        SetCrText(ReportToPreview, "txtBL119", sprBalanceSheet_Sheet1.Cells(118, xval).Value)
        SetCrText(ReportToPreview, "txtBL120", sprBalanceSheet_Sheet1.Cells(119, xval).Value)
        SetCrText(ReportToPreview, "txtBL121", sprBalanceSheet_Sheet1.Cells(120, xval).Value)
        SetCrText(ReportToPreview, "txtBL122", sprBalanceSheet_Sheet1.Cells(121, xval).Value)

        SetCrText(ReportToPreview, "txtBL124", sprBalanceSheet_Sheet1.Cells(123, xval).Value)
        SetCrText(ReportToPreview, "txtBL125", sprBalanceSheet_Sheet1.Cells(124, xval).Value)
        SetCrText(ReportToPreview, "txtBL126", sprBalanceSheet_Sheet1.Cells(125, xval).Value)
        SetCrText(ReportToPreview, "txtBL127", sprBalanceSheet_Sheet1.Cells(126, xval).Value)
        SetCrText(ReportToPreview, "txtBL128", sprBalanceSheet_Sheet1.Cells(127, xval).Value)

        SetCrText(ReportToPreview, "txtBL130", sprBalanceSheet_Sheet1.Cells(129, xval).Value)
        SetCrText(ReportToPreview, "txtBL131", sprBalanceSheet_Sheet1.Cells(130, xval).Value)
        SetCrText(ReportToPreview, "txtBL132", sprBalanceSheet_Sheet1.Cells(131, xval).Value)
        ' Rows 132 and 133 are not read; txtBL135 takes row 134.
        SetCrText(ReportToPreview, "txtBL135", sprBalanceSheet_Sheet1.Cells(134, xval).Value)
        SetCrText(ReportToPreview, "txtBL136", sprBalanceSheet_Sheet1.Cells(135, xval).Value)
        SetCrText(ReportToPreview, "txtBL137", sprBalanceSheet_Sheet1.Cells(136, xval).Value)
        SetCrText(ReportToPreview, "txtBL138", sprBalanceSheet_Sheet1.Cells(137, xval).Value)
        SetCrText(ReportToPreview, "txtBL139", sprBalanceSheet_Sheet1.Cells(138, xval).Value)
        SetCrText(ReportToPreview, "txtBL140", sprBalanceSheet_Sheet1.Cells(139, xval).Value)
        SetCrText(ReportToPreview, "txtBL141", sprBalanceSheet_Sheet1.Cells(140, xval).Value)
        SetCrText(ReportToPreview, "txtBL142", sprBalanceSheet_Sheet1.Cells(141, xval).Value)

        ' Rows 142 to 144 are passed over; copying resumes with txtBL146 at row 145.
        SetCrText(ReportToPreview, "txtBL146", sprBalanceSheet_Sheet1.Cells(145, xval).Value)
        SetCrText(ReportToPreview, "txtBL147", sprBalanceSheet_Sheet1.Cells(146, xval).Value)
        SetCrText(ReportToPreview, "txtBL148", sprBalanceSheet_Sheet1.Cells(147, xval).Value)
        SetCrText(ReportToPreview, "txtBL149", sprBalanceSheet_Sheet1.Cells(148, xval).Value)
        SetCrText(ReportToPreview, "txtBL150", sprBalanceSheet_Sheet1.Cells(149, xval).Value)
        SetCrText(ReportToPreview, "txtBL151", sprBalanceSheet_Sheet1.Cells(150, xval).Value)
        SetCrText(ReportToPreview, "txtBL152", sprBalanceSheet_Sheet1.Cells(151, xval).Value)
        SetCrText(ReportToPreview, "txtBL153", sprBalanceSheet_Sheet1.Cells(152, xval).Value)
        SetCrText(ReportToPreview, "txtBL154", sprBalanceSheet_Sheet1.Cells(153, xval).Value)
        SetCrText(ReportToPreview, "txtBL155", sprBalanceSheet_Sheet1.Cells(154, xval).Value)

        SetCrText(ReportToPreview, "txtBL157", sprBalanceSheet_Sheet1.Cells(156, xval).Value)
        SetCrText(ReportToPreview, "txtBL158", sprBalanceSheet_Sheet1.Cells(157, xval).Value)
        SetCrText(ReportToPreview, "txtBL159", sprBalanceSheet_Sheet1.Cells(158, xval).Value)
        SetCrText(ReportToPreview, "txtBL160", sprBalanceSheet_Sheet1.Cells(159, xval).Value)
        SetCrText(ReportToPreview, "txtBL161", sprBalanceSheet_Sheet1.Cells(160, xval).Value)
        SetCrText(ReportToPreview, "txtBL162", sprBalanceSheet_Sheet1.Cells(161, xval).Value)
        SetCrText(ReportToPreview, "txtBL163", sprBalanceSheet_Sheet1.Cells(162, xval).Value)
        SetCrText(ReportToPreview, "txtBL164", sprBalanceSheet_Sheet1.Cells(163, xval).Value)
        ' Row 164 is skipped; txtBL166 reads row 165.
        SetCrText(ReportToPreview, "txtBL166", sprBalanceSheet_Sheet1.Cells(165, xval).Value)
        SetCrText(ReportToPreview, "txtBL167", sprBalanceSheet_Sheet1.Cells(166, xval).Value)
        SetCrText(ReportToPreview, "txtBL168", sprBalanceSheet_Sheet1.Cells(167, xval).Value)

        SetCrText(ReportToPreview, "txtBL170", sprBalanceSheet_Sheet1.Cells(169, xval).Value)
        SetCrText(ReportToPreview, "txtBL171", sprBalanceSheet_Sheet1.Cells(170, xval).Value)
        SetCrText(ReportToPreview, "txtBL172", sprBalanceSheet_Sheet1.Cells(171, xval).Value)
        SetCrText(ReportToPreview, "txtBL173", sprBalanceSheet_Sheet1.Cells(172, xval).Value)
        SetCrText(ReportToPreview, "txtBL174", sprBalanceSheet_Sheet1.Cells(173, xval).Value)

        SetCrText(ReportToPreview, "txtBL176", sprBalanceSheet_Sheet1.Cells(175, xval).Value)
        SetCrText(ReportToPreview, "txtBL177", sprBalanceSheet_Sheet1.Cells(176, xval).Value)
        SetCrText(ReportToPreview, "txtBL178", sprBalanceSheet_Sheet1.Cells(177, xval).Value)

        SetCrText(ReportToPreview, "txtBL180", sprBalanceSheet_Sheet1.Cells(179, xval).Value)
        SetCrText(ReportToPreview, "txtBL181", sprBalanceSheet_Sheet1.Cells(180, xval).Value)
        SetCrText(ReportToPreview, "txtBL182", sprBalanceSheet_Sheet1.Cells(181, xval).Value)
        SetCrText(ReportToPreview, "txtBL183", sprBalanceSheet_Sheet1.Cells(182, xval).Value)
        SetCrText(ReportToPreview, "txtBL184", sprBalanceSheet_Sheet1.Cells(183, xval).Value)
        ' Row 184 is the last grid row read; any grid row past it has no report field filled here.
        SetCrText(ReportToPreview, "txtBL185", sprBalanceSheet_Sheet1.Cells(184, xval).Value)

    End Sub

#End Region ' PREVIEW

End Class
