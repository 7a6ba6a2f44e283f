' Fills one preview page of a Crystal Reports document from column 4 of the sprOI_Sheet1 grid,
' passing each value with a report object name to SetCrText. PreviewPage5 reads cells by row keys
' from SprOth.enumOth. Yes/No and choice cells become a marker in one of two paired report
' objects, coded cells are copied only for known codes, and the rest are copied as the cell's
' Value or, near the end, as a number from Val. The grid and ReportToPreview need to be set up
' first, because errors are suppressed and never reach the caller.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only writes: nothing here clears report objects, so a paired object whose condition fails is
    ''' not touched by this method.
    ''' </summary>
    Private Sub PreviewPage5()
        ' With errors resumed, a failing cell read or SetCrText call skips only that statement,
        ' and the remaining fields are still written.
        On Error Resume Next
        ' Grid column that holds the values for this page; every row key below is read at this
        ' column.
        Dim intOI As Integer = 4
        ' The PnL cell picks which of two report objects gets the marker: "Mercantile" marks
        ' Text2053, "Cash" marks Text2059, and any other text, including an empty cell, marks
        ' neither.
        If sprOI_Sheet1.Cells(SprOth.enumOth.PnL, intOI).Text = "Mercantile" Then
            SetCrText(ReportToPreview, "Text2053", "ü")
        End If
        ' This is a separate If rather than an ElseIf, but the two texts differ, so at most one of
        ' the pair is marked.
        If sprOI_Sheet1.Cells(SprOth.enumOth.PnL, intOI).Text = "Cash" Then
            SetCrText(ReportToPreview, "Text2059", "ü")

        End If
        ' Audit follows the same pairing: "Yes" marks Text2058, "No" marks Text2060, and anything
        ' else leaves both unwritten.
        If sprOI_Sheet1.Cells(SprOth.enumOth.Audit, intOI).Text = "Yes" Then
            SetCrText(ReportToPreview, "Text2058", "ü")
        End If
        If sprOI_Sheet1.Cells(SprOth.enumOth.Audit, intOI).Text = "No" Then
            SetCrText(ReportToPreview, "Text2060", "ü")
        End If
        ' Passed through as the cell's Value object without conversion, unlike the Val-wrapped
        ' fields at the end.
        SetCrText(ReportToPreview, "Text1238", sprOI_Sheet1.Cells(SprOth.enumOth.ImpEnroll, intOI).Value)
        ' Only the codes "1", "2" and "3" reach Text579, and each branch copies the cell's own
        ' Text, so "2" writes "2"; a cell holding "4" or nothing leaves Text579 unwritten.
        If sprOI_Sheet1.Cells(SprOth.enumOth.ICAI, intOI).Text = "1" Then
            SetCrText(ReportToPreview, "Text579", sprOI_Sheet1.Cells(SprOth.enumOth.ICAI, intOI).Text)
        ElseIf sprOI_Sheet1.Cells(SprOth.enumOth.ICAI, intOI).Text = "2" Then
            SetCrText(ReportToPreview, "Text579", sprOI_Sheet1.Cells(SprOth.enumOth.ICAI, intOI).Text)
        ElseIf sprOI_Sheet1.Cells(SprOth.enumOth.ICAI, intOI).Text = "3" Then
            SetCrText(ReportToPreview, "Text579", sprOI_Sheet1.Cells(SprOth.enumOth.ICAI, intOI).Text)
        End If
        ' AuditFirm uses the same filter for Text580: a value outside "1" to "3" is dropped rather
        ' than copied.
        If sprOI_Sheet1.Cells(SprOth.enumOth.AuditFirm, intOI).Text = "1" Then
            SetCrText(ReportToPreview, "Text580", sprOI_Sheet1.Cells(SprOth.enumOth.AuditFirm, intOI).Text)
        ElseIf sprOI_Sheet1.Cells(SprOth.enumOth.AuditFirm, intOI).Text = "2" Then
            SetCrText(ReportToPreview, "Text580", sprOI_Sheet1.Cells(SprOth.enumOth.AuditFirm, intOI).Text)
        ElseIf sprOI_Sheet1.Cells(SprOth.enumOth.AuditFirm, intOI).Text = "3" Then
            SetCrText(ReportToPreview, "Text580", sprOI_Sheet1.Cells(SprOth.enumOth.AuditFirm, intOI).Text)
        End If

        ' SecAudit is another Yes/No pair, marking Text2061 for "Yes" or Text2062 for "No".
        If sprOI_Sheet1.Cells(SprOth.enumOth.SecAudit, intOI).Text = "Yes" Then
            SetCrText(ReportToPreview, "Text2061", "ü")
        End If
        If sprOI_Sheet1.Cells(SprOth.enumOth.SecAudit, intOI).Text = "No" Then
            SetCrText(ReportToPreview, "Text2062", "ü")
        End If
        ' From here the fields are straight copies, each pairing one report object name with one
        ' enumOth row; a wrong name puts the value in the wrong object with no error raised.
        SetCrText(ReportToPreview, "Text1207", sprOI_Sheet1.Cells(SprOth.enumOth.PEmail, intOI).Value)
        SetCrText(ReportToPreview, "Text1239", sprOI_Sheet1.Cells(SprOth.enumOth.POtEmail, intOI).Value)
        SetCrText(ReportToPreview, "Text1240", sprOI_Sheet1.Cells(SprOth.enumOth.PNI, intOI).Value)
        SetCrText(ReportToPreview, "txtOI5c", sprOI_Sheet1.Cells(SprOth.enumOth.PNIMed, intOI).Value)
        SetCrText(ReportToPreview, "txtOI5d", sprOI_Sheet1.Cells(SprOth.enumOth.PnIPG98, intOI).Value)
        SetCrText(ReportToPreview, "txtOI5e", sprOI_Sheet1.Cells(SprOth.enumOth.PnIPG98Rate, intOI).Value)
        SetCrText(ReportToPreview, "txtOI5f", sprOI_Sheet1.Cells(SprOth.enumOth.PnIPG98Agri, intOI).Value)
        ' The CGBFAs rows go to txtOI6a through txtOI6n, but not in letter order: Text1332 sits
        ' between txtOI6g and txtOI6h, and txtOI6n is written before txtOI6j.
        SetCrText(ReportToPreview, "txtOI6a", sprOI_Sheet1.Cells(SprOth.enumOth.CGBFAsAmnt, intOI).Value)
        SetCrText(ReportToPreview, "txtOI6b", sprOI_Sheet1.Cells(SprOth.enumOth.CGBFAsTran, intOI).Value)
        SetCrText(ReportToPreview, "txtOI6c", sprOI_Sheet1.Cells(SprOth.enumOth.CGBFAsNoOf, intOI).Value)
        SetCrText(ReportToPreview, "txtOI6d", sprOI_Sheet1.Cells(SprOth.enumOth.CGBFAsQty, intOI).Value)
        SetCrText(ReportToPreview, "txtOI6e", sprOI_Sheet1.Cells(SprOth.enumOth.CGBFAsPurch, intOI).Value)
        SetCrText(ReportToPreview, "txtOI6f", sprOI_Sheet1.Cells(SprOth.enumOth.CGBFAsSold, intOI).Value)
        SetCrText(ReportToPreview, "txtOI6g", sprOI_Sheet1.Cells(SprOth.enumOth.CGBFAsCost, intOI).Value)
        SetCrText(ReportToPreview, "Text1332", sprOI_Sheet1.Cells(SprOth.enumOth.CGBFAsWDV, intOI).Value)
        SetCrText(ReportToPreview, "txtOI6h", sprOI_Sheet1.Cells(SprOth.enumOth.CGBFAsGross, intOI).Value)
        SetCrText(ReportToPreview, "txtOI6i", sprOI_Sheet1.Cells(SprOth.enumOth.CGBFAsExp, intOI).Value)
        SetCrText(ReportToPreview, "txtOI6n", sprOI_Sheet1.Cells(SprOth.enumOth.CGBFAsNet, intOI).Value)
        SetCrText(ReportToPreview, "txtOI6j", sprOI_Sheet1.Cells(SprOth.enumOth.CGBFAsSale, intOI).Value)
        SetCrText(ReportToPreview, "txtOI6k", sprOI_Sheet1.Cells(SprOth.enumOth.CGBFAsCG, intOI).Value)
        SetCrText(ReportToPreview, "txtOI6l", sprOI_Sheet1.Cells(SprOth.enumOth.CGBFAs54EC, intOI).Value)
        SetCrText(ReportToPreview, "txtOI6m", sprOI_Sheet1.Cells(SprOth.enumOth.CGBFAsT_LCG, intOI).Value)
        SetCrText(ReportToPreview, "Text1387", sprOI_Sheet1.Cells(SprOth.enumOth.CGBFAsPF, intOI).Value)
        SetCrText(ReportToPreview, "Text1385", sprOI_Sheet1.Cells(SprOth.enumOth.CGBFAsPNR, intOI).Value)
        SetCrText(ReportToPreview, "Text1386", sprOI_Sheet1.Cells(SprOth.enumOth.CGBFAsNPF, intOI).Value)
        ' The CGBFAOT rows go to objects numbered in descending order, from Text1379 down to
        ' Text1377.
        SetCrText(ReportToPreview, "Text1379", sprOI_Sheet1.Cells(SprOth.enumOth.CGBFAOTNoOf, intOI).Value)
        SetCrText(ReportToPreview, "Text1378", sprOI_Sheet1.Cells(SprOth.enumOth.CGBFAOTSale, intOI).Value)
        SetCrText(ReportToPreview, "Text1377", sprOI_Sheet1.Cells(SprOth.enumOth.CGBFAOTCost, intOI).Value)
        SetCrText(ReportToPreview, "txtOI7b", sprOI_Sheet1.Cells(SprOth.enumOth.CGOOTPSale, intOI).Value)
        SetCrText(ReportToPreview, "txtOI7c", sprOI_Sheet1.Cells(SprOth.enumOth.CGOOTPCost, intOI).Value)
        SetCrText(ReportToPreview, "txtOI7d", sprOI_Sheet1.Cells(SprOth.enumOth.CGOOTPCGTP, intOI).Value)
        SetCrText(ReportToPreview, "txtOI7e", sprOI_Sheet1.Cells(SprOth.enumOth.CGOOTPILAQ, intOI).Value)
        SetCrText(ReportToPreview, "txtOI7f", sprOI_Sheet1.Cells(SprOth.enumOth.CGOOTPTC, intOI).Value)
        SetCrText(ReportToPreview, "txtOI7g", sprOI_Sheet1.Cells(SprOth.enumOth.CGOOTPAG, intOI).Value)
        SetCrText(ReportToPreview, "txtOI7i", sprOI_Sheet1.Cells(SprOth.enumOth.CGOOTPNW, intOI).Value)
        ' The OI rows mix txtOI8A-named objects with Text1234, Text1242 and Text1390, and OINetInc
        ' goes to txtOI8B.
        SetCrText(ReportToPreview, "txtOI8Aa", sprOI_Sheet1.Cells(SprOth.enumOth.OISrc, intOI).Value)
        SetCrText(ReportToPreview, "Text1234", sprOI_Sheet1.Cells(SprOth.enumOth.OIBInt, intOI).Value)
        SetCrText(ReportToPreview, "Text1242", sprOI_Sheet1.Cells(SprOth.enumOth.OIBRInv, intOI).Value)
        SetCrText(ReportToPreview, "txtOI8Ab", sprOI_Sheet1.Cells(SprOth.enumOth.OIBDI, intOI).Value)
        SetCrText(ReportToPreview, "txtOI8Ac", sprOI_Sheet1.Cells(SprOth.enumOth.OIBWin, intOI).Value)
        SetCrText(ReportToPreview, "Text1390", sprOI_Sheet1.Cells(SprOth.enumOth.OIBOth, intOI).Value)
        SetCrText(ReportToPreview, "txtOI8Ad", sprOI_Sheet1.Cells(SprOth.enumOth.OIBTotal, intOI).Value)
        SetCrText(ReportToPreview, "txtOI8Ae", sprOI_Sheet1.Cells(SprOth.enumOth.OIDED58, intOI).Value)
        SetCrText(ReportToPreview, "txtOI8Af", sprOI_Sheet1.Cells(SprOth.enumOth.OII58, intOI).Value)
        SetCrText(ReportToPreview, "txtOI8B", sprOI_Sheet1.Cells(SprOth.enumOth.OINetInc, intOI).Value)
        ' The Sess rows fill txtOI9a to txtOI9e, with SessBalance going to Text1243 just before
        ' SessProfit.
        SetCrText(ReportToPreview, "txtOI9a", sprOI_Sheet1.Cells(SprOth.enumOth.SessExSum, intOI).Value)
        SetCrText(ReportToPreview, "txtOI9b", sprOI_Sheet1.Cells(SprOth.enumOth.SessExp, intOI).Value)
        SetCrText(ReportToPreview, "txtOI9c", sprOI_Sheet1.Cells(SprOth.enumOth.SessExpD4S, intOI).Value)
        SetCrText(ReportToPreview, "txtOI9d", sprOI_Sheet1.Cells(SprOth.enumOth.SessTotDedn, intOI).Value)
        SetCrText(ReportToPreview, "Text1243", sprOI_Sheet1.Cells(SprOth.enumOth.SessBalance, intOI).Value)
        SetCrText(ReportToPreview, "txtOI9e", sprOI_Sheet1.Cells(SprOth.enumOth.SessProfit, intOI).Value)
        ' The EI rows fill txtOI10a to txtOI10g in letter order.
        SetCrText(ReportToPreview, "txtOI10a", sprOI_Sheet1.Cells(SprOth.enumOth.EIEtType, intOI).Value)
        SetCrText(ReportToPreview, "txtOI10b", sprOI_Sheet1.Cells(SprOth.enumOth.EIEtPAN, intOI).Value)
        SetCrText(ReportToPreview, "txtOI10c", sprOI_Sheet1.Cells(SprOth.enumOth.EIExpired, intOI).Value)
        SetCrText(ReportToPreview, "txtOI10d", sprOI_Sheet1.Cells(SprOth.enumOth.EIRenewed, intOI).Value)
        SetCrText(ReportToPreview, "txtOI10e", sprOI_Sheet1.Cells(SprOth.enumOth.EICapGains, intOI).Value)
        SetCrText(ReportToPreview, "txtOI10f", sprOI_Sheet1.Cells(SprOth.enumOth.EIOthSrc, intOI).Value)
        SetCrText(ReportToPreview, "txtOI10g", sprOI_Sheet1.Cells(SprOth.enumOth.EIOthSrcND, intOI).Value)
        ' The Sum rows begin here; the first four pass Value through, and the next three switch to
        ' Val.
        SetCrText(ReportToPreview, "txtOI11a", sprOI_Sheet1.Cells(SprOth.enumOth.SumK1BC, intOI).Value)
        SetCrText(ReportToPreview, "txtOI11b", sprOI_Sheet1.Cells(SprOth.enumOth.SumId1Ac, intOI).Value)
        SetCrText(ReportToPreview, "txtOI11c", sprOI_Sheet1.Cells(SprOth.enumOth.SumId1Gst, intOI).Value)
        SetCrText(ReportToPreview, "txtOI11d", sprOI_Sheet1.Cells(SprOth.enumOth.SumPan, intOI).Value)
        ' From here the column is the literal 4 rather than intOI, so these reads stay on column 4
        ' even if intOI changes. Val turns the cell into a Double: "1500" gives 1500, an empty or
        ' non-numeric cell gives 0, and "12abc" gives 12, so these objects get 0 rather than an
        ' empty value.
        SetCrText(ReportToPreview, "txtOI11e", Val(sprOI_Sheet1.Cells(SprOth.enumOth.SumPanen, 4).Value))
        SetCrText(ReportToPreview, "txtOI11f", Val(sprOI_Sheet1.Cells(SprOth.enumOth.SumPanex, 4).Value))
        SetCrText(ReportToPreview, "txtOI11g", Val(sprOI_Sheet1.Cells(SprOth.enumOth.SumPanap, 4).Value))
        ' The CFL rows use the same Val conversion into txtOI12a to txtOI12e.
        SetCrText(ReportToPreview, "txtOI12a", Val(sprOI_Sheet1.Cells(SprOth.enumOth.CFLAS, 4).Value))
        SetCrText(ReportToPreview, "txtOI12b", Val(sprOI_Sheet1.Cells(SprOth.enumOth.CFLHP, 4).Value))
        SetCrText(ReportToPreview, "txtOI12c", Val(sprOI_Sheet1.Cells(SprOth.enumOth.CFLCG, 4).Value))
        SetCrText(ReportToPreview, "txtOI12d", Val(sprOI_Sheet1.Cells(SprOth.enumOth.CFLOS, 4).Value))
        ' CFLTotal is read from its own cell, not summed from the four rows above, so it can
        ' differ from their total.
        SetCrText(ReportToPreview, "txtOI12e", Val(sprOI_Sheet1.Cells(SprOth.enumOth.CFLTotal, 4).Value))
        ' The three Fig80GG rows each fill a single-numbered object, txtOI13 to txtOI15, also
        ' through Val at column 4.
        SetCrText(ReportToPreview, "txtOI13", Val(sprOI_Sheet1.Cells(SprOth.enumOth.Fig80GGC, 4).Value))
        SetCrText(ReportToPreview, "txtOI14", Val(sprOI_Sheet1.Cells(SprOth.enumOth.Fig80GGA, 4).Value))
        SetCrText(ReportToPreview, "txtOI15", Val(sprOI_Sheet1.Cells(SprOth.enumOth.Fig80GGU, 4).Value))
    End Sub
End Class
