' Handles the balance sheet and profit and loss screens. It checks that a financial-year string is
' well formed, clears entered amounts from the pair of sheets that matches the assessee's status
' type, and sets up the screen's starting state. That setup fills the year combo boxes, gives the
' buttons a shared background image and sets the depreciation auto-populate checkbox from a stored
' option.
Imports CrystalDecisions.CrystalReports.Engine
Imports FarPoint.Win.Spread.CellType
Imports MySql.Data.MySqlClient
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports Word = Microsoft.Office.Interop.Word

Partial Public Class frmBalanceSheet_PL
    Inherits System.Windows.Forms.Form

#Disable Warning BC42105 ' Function doesn't return a value on all code paths
    ''' <summary>
    ''' Accepts only a nine-character "YYYY-YYYY" string whose second year is the first plus one, so
    ''' "2019-2020" passes while "2019-2021" or "19-20" fails.
    ''' </summary>
    Private Function ValidateFY(ByVal strFY As String) As Boolean
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
        Dim bln As Boolean
        bln = False
        ' A wrong length skips the assignment below, so the function returns Boolean's default
        ' False; checking length first also keeps the Substring calls in range.
        If Len(strFY) <> 9 Then
            bln = False
        Else
            If IsNumeric(strFY.Substring(0, 4)) And strFY.Substring(4, 1) = "-" And IsNumeric(strFY.Substring(5, 4)) And Val(strFY.Substring(0, 4)) + 1 = Val(strFY.Substring(5, 4)) Then
                bln = True
            End If
            ValidateFY = bln

        End If
    End Function
    Public Sub ClearSheetData()

        txtProfitAfterTaxBS.Text = ""
        Dim i As Integer
        Dim sprBalSheet As New SheetView
        Dim sprPL As New SheetView
        ' The status type picks which balance-sheet and P&L sheets are cleared; any value other
        ' than 0, 1 or 2 leaves the two new SheetView objects in place.
        Select Case DorraRex.intPANStatusType
            Case 0 ' Individual
                sprBalSheet = sprBalSheetInd_Sheet1
                sprPL = sprPLAccountInd_Sheet1
            Case 1
                sprBalSheet = sprBSComp_Sheet1
                sprPL = sprPLComp_Sheet1
            Case 2
                sprBalSheet = sprBSFirm_Sheet1
                sprPL = sprPLFirm_Sheet1

        End Select


        ' Only columns 6 and 7 are emptied, on every row up to the last non-empty one; the other
        ' columns are left as they are.
        For i = 0 To sprBalSheet.NonEmptyRowCount - 1
            sprBalSheet.Cells(i, 6).Value = Nothing
            sprBalSheet.Cells(i, 7).Value = Nothing
        Next
        For i = 0 To sprPL.NonEmptyRowCount - 1
            sprPL.Cells(i, 6).Value = Nothing
            sprPL.Cells(i, 7).Value = Nothing
        Next


    End Sub

    Private Sub DefaultSetting()
        Call TextBackColor(Me.pnlHoriBSPL)
        Call TextBackColor(Me.pnlDepreciation)
        Call TextBackColor(Me.pnlDepreciation1)
        Call TextBackColor(Me.pnlDepreciation2)
        Call TextBackColor(Me.pnlPL)
        Call TextBackColor(Me.pnlBS)
        Call TextBackColor(Me.Panel1)
        Call TextBackColor(Me.Panel2)


        ' temp code for filling financial year in combobox

        Me.cboFY.Items.AddRange(strFYList)
        Me.cboDep2FY.Items.AddRange(strFYList)

        grbBSDetail.Size = New System.Drawing.Size(470, 280)
        btnBalanceSheet.BackgroundImage = btnViolet.BackgroundImage
        btnClose.BackgroundImage = btnViolet.BackgroundImage
        btnDeleteBS.BackgroundImage = btnViolet.BackgroundImage
        btnDeletePL.BackgroundImage = btnViolet.BackgroundImage
        btnDepreciation.BackgroundImage = btnViolet.BackgroundImage
        btnDepreciationSave.BackgroundImage = btnViolet.BackgroundImage
        btnSave.BackgroundImage = btnViolet.BackgroundImage
        btnSaveBS.BackgroundImage = btnViolet.BackgroundImage
        btnSavePL.BackgroundImage = btnViolet.BackgroundImage
        btnFinalAccount1.BackgroundImage = btnViolet.BackgroundImage
        btnFinalAccount2.BackgroundImage = btnViolet.BackgroundImage
        btnBSImport.BackgroundImage = btnViolet.BackgroundImage
        btnPLAccount.BackgroundImage = btnViolet.BackgroundImage
        btnPLImport.BackgroundImage = btnViolet.BackgroundImage

        intDetailRowNo = 0
        strDetailsAcType = ""
        Panel1.Height = 34
        Dim autopopulate As String
        ' The auto-populate depreciation flag is read for this assessee and financial year; the
        ' checkbox is ticked only when the stored value converts to the exact text "True".
        StrSql = "select AutoDepPL from FinDeskOption where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY & "'"
        autopopulate = Connect.Getsqlvalue(StrSql, Nothing).ToString
        If autopopulate = "True" Then
            chkDepAutoPopulate.Checked = True
        Else
            chkDepAutoPopulate.Checked = False
        End If
    End Sub

End Class
