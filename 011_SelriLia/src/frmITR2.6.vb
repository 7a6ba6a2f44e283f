' Writes two groups of capital-gains figures as XML, reading each number from a fixed cell of one
' of two spreadsheet grids on this form and emitting it through an XmlTextWriter supplied by the
' caller. GenerateCurrYrLosses walks rows 0 to 7 of sprCGSetOffLOsses_Sheet1, and
' GenerateAccruOrRecOfCG walks rows 0 to 4 of sprSetOffCY_Sheet1. Every element name is the
' caller's STRVAR string followed by a fixed name. Each cell goes through Val, so a number is
' always written; with Option Strict Off that Double is converted to text implicitly. Each method
' closes every element it opens, so the caller's open element is the same before and after the
' call.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic
Imports System.IO
Imports Microsoft.Office.Interop
Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The output order is fixed: one block per grid row, in row order 0 to 7. Each block starts
    ''' with a TypeOfCapGain code and then holds a subset of columns. Column 2 is CurrYearIncome,
    ''' columns 3 to 5 are the three short-term loss columns, columns 6 and 7 are the two long-term
    ''' loss columns, and column 8 is CurrYrCapGain. Moving a column in the grid means changing
    ''' these indexes by hand.
    ''' </summary>
    Private Sub GenerateCurrYrLosses(ByRef textWriter As System.Xml.XmlTextWriter, ByVal STRVAR As String)
        ' Row 0 holds only the loss amounts available for set-off, so only columns 3 to 7 are
        ' read; it has no income or gain element. Val stops at the first character it cannot read
        ' as a number, so "12,000" is written as 12 and an empty string becomes 0.
        textWriter.WriteStartElement(STRVAR + "InLossSetOff") 'SR No. 3
        textWriter.WriteElementString(STRVAR + "TypeOfCapGain", "LOSS_TO_BE_SET_OFF")
        textWriter.WriteElementString(STRVAR + "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 3).Value))
        textWriter.WriteElementString(STRVAR + "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 4).Value))
        textWriter.WriteElementString(STRVAR + "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 5).Value))
        textWriter.WriteElementString(STRVAR + "LtclSetOff10Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 6).Value))
        textWriter.WriteElementString(STRVAR + "LtclSetOff20Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 7).Value))
        textWriter.WriteEndElement() '/InLossSetOff
        ' For each gain row, the loss column of that row's own category is left out. For example,
        ' row 1 reads columns 2, 4, 5 and 8 and skips column 3.
        textWriter.WriteStartElement(STRVAR + "InStcg15Per") 'SR No. 4
        textWriter.WriteElementString(STRVAR + "TypeOfCapGain", "STCG_PER_15")
        textWriter.WriteElementString(STRVAR + "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 2).Value))
        textWriter.WriteElementString(STRVAR + "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 4).Value))
        textWriter.WriteElementString(STRVAR + "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 5).Value))
        textWriter.WriteElementString(STRVAR + "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value))
        textWriter.WriteEndElement() '/InStcg15Per
        ' Row 2 skips column 4, its own short-term column.
        textWriter.WriteStartElement(STRVAR + "InStcg30Per") 'SR No. 5
        textWriter.WriteElementString(STRVAR + "TypeOfCapGain", "STCG_PER_30")
        textWriter.WriteElementString(STRVAR + "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(2, 2).Value))
        textWriter.WriteElementString(STRVAR + "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(2, 3).Value))
        textWriter.WriteElementString(STRVAR + "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(2, 5).Value))
        textWriter.WriteElementString(STRVAR + "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value))
        textWriter.WriteEndElement() '/InStcg30Per
        ' Row 3 skips column 5, its own short-term column.
        textWriter.WriteStartElement(STRVAR + "InStcgAppRate") 'SR No. 6
        textWriter.WriteElementString(STRVAR + "TypeOfCapGain", "STCG_PER_APP_RATE")
        textWriter.WriteElementString(STRVAR + "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(3, 2).Value))
        textWriter.WriteElementString(STRVAR + "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(3, 3).Value))
        textWriter.WriteElementString(STRVAR + "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(3, 4).Value))
        textWriter.WriteElementString(STRVAR + "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value))
        textWriter.WriteEndElement() '/InStcgAppRate
        ' Row 4 takes all three short-term loss columns and the other long-term column, 7. It
        ' skips only column 6, its own.
        textWriter.WriteStartElement(STRVAR + "InLtcg10Per") 'SR No. 7
        textWriter.WriteElementString(STRVAR + "TypeOfCapGain", "LTCG_PER_10")
        textWriter.WriteElementString(STRVAR + "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 2).Value))
        textWriter.WriteElementString(STRVAR + "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 3).Value))
        textWriter.WriteElementString(STRVAR + "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 4).Value))
        textWriter.WriteElementString(STRVAR + "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 5).Value))
        textWriter.WriteElementString(STRVAR + "LtclSetOff20Per", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 7).Value))
        textWriter.WriteElementString(STRVAR + "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value))
        textWriter.WriteEndElement() '/InLtcg10Per
        ' Row 5 is the mirror of row 4: it reads column 6 and skips its own column 7.
        textWriter.WriteStartElement(STRVAR + "InLtcg20Per") 'SR No. 9
        textWriter.WriteElementString(STRVAR + "TypeOfCapGain", "LTCG_PER_20")
        textWriter.WriteElementString(STRVAR + "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 2).Value))
        textWriter.WriteElementString(STRVAR + "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 3).Value))
        textWriter.WriteElementString(STRVAR + "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 4).Value))
        textWriter.WriteElementString(STRVAR + "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 5).Value))
        textWriter.WriteElementString(STRVAR + "LtclSetOff10Per", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 6).Value))
        textWriter.WriteElementString(STRVAR + "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value))
        textWriter.WriteEndElement() '/InLtcg20Per
        ' The two summary rows, 6 and 7, carry only the five loss columns 3 to 7. There is no
        ' income or gain element here, matching row 0.
        textWriter.WriteStartElement(STRVAR + "TotLossSetOff") 'SR No. 10
        textWriter.WriteElementString(STRVAR + "TypeOfCapGain", "TOT_LOSS_SET_OFF")
        textWriter.WriteElementString(STRVAR + "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 3).Value))
        textWriter.WriteElementString(STRVAR + "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 4).Value))
        textWriter.WriteElementString(STRVAR + "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 5).Value))
        textWriter.WriteElementString(STRVAR + "LtclSetOff10Per", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 6).Value))
        textWriter.WriteElementString(STRVAR + "LtclSetOff20Per", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 7).Value))
        textWriter.WriteEndElement() '/TotLossSetOff
        ' The element order inside each block is part of the output. Reordering these calls
        ' changes the XML even if the values are the same.
        textWriter.WriteStartElement(STRVAR + "LossRemainSetOff") 'SR No. 11
        textWriter.WriteElementString(STRVAR + "TypeOfCapGain", "LOSS_REMAIN_SET_OFF")
        textWriter.WriteElementString(STRVAR + "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 3).Value))
        textWriter.WriteElementString(STRVAR + "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 4).Value))
        textWriter.WriteElementString(STRVAR + "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 5).Value))
        textWriter.WriteElementString(STRVAR + "LtclSetOff10Per", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 6).Value))
        textWriter.WriteElementString(STRVAR + "LtclSetOff20Per", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 7).Value))
        textWriter.WriteEndElement() '/LossRemainSetOff
    End Sub
    ''' <summary>
    ''' Five blocks are written, one per grid row 0 to 4, and each wraps a single DateRange. Columns
    ''' 1 to 4 of a row map in order to the four period elements. Column 0 is never read.
    ''' </summary>
    Private Sub GenerateAccruOrRecOfCG(ByRef textWriter As System.Xml.XmlTextWriter, ByVal STRVAR As String)
        ' Row 0 is read here. For example, if cell (0,1) holds "2500", the first period element of
        ' this block is written as 2500.
        textWriter.WriteStartElement(STRVAR + "ShortTermUnder15Per") 'SR No. 2 not exist in util doc
        ' DateRange is opened inside its parent, so two WriteEndElement calls follow the four
        ' values. Dropping either call would leave the next block nested inside this one.
        textWriter.WriteStartElement(STRVAR + "DateRange")
        textWriter.WriteElementString(STRVAR + "Upto15Of9", Val(sprSetOffCY_Sheet1.Cells(0, 1).Value))
        textWriter.WriteElementString(STRVAR + "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(0, 2).Value))
        textWriter.WriteElementString(STRVAR + "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(0, 3).Value))
        textWriter.WriteElementString(STRVAR + "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(0, 4).Value))
        textWriter.WriteEndElement() '/DateRange
        textWriter.WriteEndElement() '/ShortTermUnder15Per
        ' Row 1, same shape as the block above.
        textWriter.WriteStartElement(STRVAR + "ShortTermUnder30Per") 'SR No. 2 not exist in util doc
        textWriter.WriteStartElement(STRVAR + "DateRange")
        textWriter.WriteElementString(STRVAR + "Upto15Of9", Val(sprSetOffCY_Sheet1.Cells(1, 1).Value))
        textWriter.WriteElementString(STRVAR + "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(1, 2).Value))
        textWriter.WriteElementString(STRVAR + "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(1, 3).Value))
        textWriter.WriteElementString(STRVAR + "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(1, 4).Value))
        textWriter.WriteEndElement() '/DateRange
        textWriter.WriteEndElement() '/ShortTermUnder30Per
        ' Row 2, same shape as the blocks above.
        textWriter.WriteStartElement(STRVAR + "ShortTermUnderAppRate") 'SR No. 2 not exist in util doc
        textWriter.WriteStartElement(STRVAR + "DateRange")
        textWriter.WriteElementString(STRVAR + "Upto15Of9", Val(sprSetOffCY_Sheet1.Cells(2, 1).Value))
        textWriter.WriteElementString(STRVAR + "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(2, 2).Value))
        textWriter.WriteElementString(STRVAR + "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(2, 3).Value))
        textWriter.WriteElementString(STRVAR + "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(2, 4).Value))
        textWriter.WriteEndElement() '/DateRange
        textWriter.WriteEndElement() '/ShortTermUnderAppRate
        ' Rows 3 and 4 fill the two long-term blocks, reading the same four columns.
        textWriter.WriteStartElement(STRVAR + "LongTermUnder10Per") 'SR No. 2 not exist in util doc
        textWriter.WriteStartElement(STRVAR + "DateRange")
        textWriter.WriteElementString(STRVAR + "Upto15Of9", Val(sprSetOffCY_Sheet1.Cells(3, 1).Value))
        textWriter.WriteElementString(STRVAR + "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(3, 2).Value))
        textWriter.WriteElementString(STRVAR + "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(3, 3).Value))
        textWriter.WriteElementString(STRVAR + "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(3, 4).Value))
        textWriter.WriteEndElement() '/DateRange
        textWriter.WriteEndElement() '/LongTermUnder10Per
        ' Last block. After its two end calls, the writer is back at the level the caller left it.
        textWriter.WriteStartElement(STRVAR + "LongTermUnder20Per") 'SR No. 2 not exist in util doc
        textWriter.WriteStartElement(STRVAR + "DateRange")
        textWriter.WriteElementString(STRVAR + "Upto15Of9", Val(sprSetOffCY_Sheet1.Cells(4, 1).Value))
        textWriter.WriteElementString(STRVAR + "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(4, 2).Value))
        textWriter.WriteElementString(STRVAR + "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(4, 3).Value))
        textWriter.WriteElementString(STRVAR + "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(4, 4).Value))
        textWriter.WriteEndElement() '/DateRange
        textWriter.WriteEndElement() '/LongTermUnder20Per
    End Sub
End Class
