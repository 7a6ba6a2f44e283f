' Moves the user from the capital gain screen to the other income heads and sets up each capital
' gain row's improvement and note cells by asset type. Each head button takes the same path: it
' sets blnCntrl, runs TsbNext_Click with its own sender and arguments, shows the target form's
' default instance, brings it to the front and then hides this form. The tax details button also
' runs frmDeduction's own TsbNext_Click, so it moves two screens forward in one click.
' EnableImprovementDetails reads the asset type from column 0 of a given sprCapitalGain row,
' stores it in the class field strAssetType, and then locks cells or attaches notes on that row.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Partial Public Class frmCapitalGain19
    Inherits System.Windows.Forms.Form

    ' The buttons that move to the other heads, the previous-year data and the improvement-cost
    ' switch, which frmCapitalGain19's code calls: written as the same handlers of frmCapitalGain25
    ' and frmCapitalGain (016), whose forms share these controls.

    Private Sub btnSalary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalary.Click
        ' blnCntrl is set before TsbNext_Click runs, so that call and anything it reaches see it
        ' as True.
        blnCntrl = True
        ' TsbNext_Click is called directly with this button's sender, so its work finishes before
        ' the salary form appears.
        TsbNext_Click(sender, e)
        frmSalary.Show()
        frmSalary.BringToFront()
        ' Setting Visible to False hides the form instead of closing it, so the instance keeps its
        ' state and can be shown again.
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' Same sequence as btnSalary_Click, with frmHouseProperty as the target.
    ''' </summary>
    Private Sub btnHP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHP.Click
        blnCntrl = True
        TsbNext_Click(sender, e)
        frmHouseProperty.Show()
        frmHouseProperty.BringToFront()
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' Same sequence as btnSalary_Click, with frmBusiness as the target.
    ''' </summary>
    Private Sub btnBusiness_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBusiness.Click
        blnCntrl = True
        TsbNext_Click(sender, e)
        frmBusiness.Show()
        frmBusiness.BringToFront()
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' Same sequence as btnSalary_Click, with frmOtherSource as the target.
    ''' </summary>
    Private Sub btnOS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOS.Click
        blnCntrl = True
        TsbNext_Click(sender, e)
        frmOtherSource.Show()
        frmOtherSource.BringToFront()
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' Same sequence as btnSalary_Click, with frmDeduction as the target.
    ''' </summary>
    Private Sub btnDeduction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeduction.Click
        blnCntrl = True
        TsbNext_Click(sender, e)
        frmDeduction.Show()
        frmDeduction.BringToFront()
        Me.Visible = False
    End Sub

    Private Sub btnTaxDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTaxDetails.Click
        blnCntrl = True
        TsbNext_Click(sender, e)
        frmDeduction.Show()
        frmDeduction.BringToFront()
        ' This runs after Show, so frmDeduction has already been loaded when its TsbNext_Click
        ' moves it on to the next screen.
        frmDeduction.TsbNext_Click(sender, e)
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' Unlike the head buttons, this neither sets blnCntrl nor runs TsbNext_Click, and this form
    ''' stays visible behind the previous-year form.
    ''' </summary>
    Private Sub picPreviousData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picPreviousData.Click
        frmPreviousYearData.Show()
        frmPreviousYearData.BringToFront()
    End Sub

    Private Sub EnableImprovementDetails(ByVal intRow As Integer)
        ' strAssetType is a class field, so the asset type read here remains available to the rest
        ' of the class after the call.
        strAssetType = sprCapitalGain_Sheet1.Cells(intRow, 0).Text
        Dim btn As New ButtonCellType
        Select Case strAssetType
            ' The cell text must match one of these strings exactly as written. Any other text,
            ' including an empty cell, falls to Case Else.
            Case "Listed Securities/Units", "Zero Coupon Bonds / Mutual Fund Not listed / Asset Without Indexation", "Other Securities"
                sprCapitalGain_Sheet1.Cells(intRow, 18).Locked = True 'Improvement Details - Date - Add Type Of Improvement
            Case "Bouns Issue"
                sprCapitalGain_Sheet1.Cells(intRow, 18).Locked = True 'Improvement Details - Date - Add Type Of Improvement
            Case "Right Entitlement"
                sprCapitalGain_Sheet1.Cells(intRow, 9).Note = "'Date of Renouncement' in favour of Renouncee."
                sprCapitalGain_Sheet1.Cells(intRow, 13).Note = "'Date of Offer' made by the Company."
                sprCapitalGain_Sheet1.Cells(intRow, 18).Locked = True 'Improvement Details - Date - Add Type Of Improvement

            Case "Goodwill"
                sprCapitalGain_Sheet1.Cells(intRow, 12).Note = "Cost of acquisition of self generated goodwill should be taken as NIL. If goodwill is purchased and later on sold then the actual purchase price will be taken as cost of acquisition."
                sprCapitalGain_Sheet1.Cells(intRow, 18).Locked = True 'Improvement Details - Date - Add Type Of Improvement

            ' Only a note is added for these types, and columns 17 and 18 are left as they were.
            Case "Trade mark or Brand Name", "Rights or Permits"
                sprCapitalGain_Sheet1.Cells(intRow, 17).Note = "Cost of acquisition of self generated asset should be taken as NIL. If asset is purchased and later on sold then the actual purchase price will be taken as cost of acquisition."
            Case "Depreciable Asset"
                sprCapitalGain_Sheet1.Cells(intRow, 18).Locked = True 'Improvement Details - Date - Add Type Of Improvement
            ' Only a note is added here, so column 18 stays as it was.
            Case "Slump Sale"
                sprCapitalGain_Sheet1.Cells(intRow, 12).Note = "'Net Worth' of the undertaking or division shall be deemed to be the cost of acquisition, and improvement; and no indexation will be allowed."
            Case "Foreign Exchange Assets"
                ' Both conditions are evaluated. For any other assessee, the method shows a
                ' message, clears the asset type cell and exits before any note is set.
                If BriteRexMain.strAssesseeStatus = "Foreign Company" Or BriteRexMain.strResStatus = "Non-Resident" Then
                Else
                    MsgBox("Applicable only in case of Non Resident or Foreign Company", MsgBoxStyle.Information)
                    sprCapitalGain_Sheet1.Cells(intRow, 0).Text = ""
                    Exit Sub
                End If
                sprCapitalGain_Sheet1.Cells(intRow, 0).Note = "Foreign exchange asset means those 'specified assets' acquired or purchased with, or subscribed to in, convertible foreign exchange." & vbNewLine & vbNewLine & "The following are 'specified assets' for this purpose:" & vbNewLine & vbNewLine & "a. Shares in an Indian company (public or private)" & vbNewLine & vbNewLine & "b. Debentures issued by an Indian Company which is not private company." & vbNewLine & vbNewLine & "c. Deposits with an Indian company which is not a private company, it may be even deposit with SBI or any other banking company;" & vbNewLine & vbNewLine & "d. Any security of the Central Government; and" & vbNewLine & vbNewLine & "e. Such other assets as the Central Government may specify in this behalf by notification in the Official Gazette"
                sprCapitalGain_Sheet1.Cells(intRow, 1).Note = "Foreign exchange asset means those 'specified assets' acquired or purchased with, or subscribed to in, convertible foreign exchange." & vbNewLine & vbNewLine & "The following are 'specified assets' for this purpose:" & vbNewLine & vbNewLine & "a. Shares in an Indian company (public or private)" & vbNewLine & vbNewLine & "b. Debentures issued by an Indian Company which is not private company." & vbNewLine & vbNewLine & "c. Deposits with an Indian company which is not a private company, it may be even deposit with SBI or any other banking company;" & vbNewLine & vbNewLine & "d. Any security of the Central Government; and" & vbNewLine & vbNewLine & "e. Such other assets as the Central Government may specify in this behalf by notification in the Official Gazette"
                ' The cost cell in column 12 is forced to 0 for this type, and the lock goes on
                ' column 17, not 18.
                sprCapitalGain_Sheet1.Cells(intRow, 12).Value = 0
                sprCapitalGain_Sheet1.Cells(intRow, 17).Locked = True 'Improvement Details - Date - Add Type Of Improvement
            ' This is the only branch that unlocks anything, and it unlocks only column 17. No
            ' branch here unlocks column 18, so a row locked earlier stays locked through this
            ' method.
            Case Else
                sprCapitalGain_Sheet1.Cells(intRow, 17).Locked = False
        End Select
    End Sub
End Class
