' Serves as the application's MDI main window: on load it records the startup folder and runs a
' fixed series of lookup-loading routines, then routes toolbar button clicks to child forms. Every
' form button opens the same frmIDS child, first setting the shared FormButton value from the
' button's caption. View buttons open one dedicated form per caption. Captions are the only
' routing key, so a button whose text matches no Case does nothing.
Imports System.Data.OleDb

Public Class frmMain

#Region "Form Load Code"
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Lets the main form see key presses before the focused control does.
        Me.KeyPreview = True

        ' App_Path is assigned before any Get* routine runs, so those that read it see the startup
        ' folder.
        App_Path = Application.StartupPath


        ' The loaders run in this fixed order on every start, and none of their results are
        ' checked here.
        Call GetDbName()
        Call GetPayTypeCds()
        Call GetMasterCdsArray()
        Call GetHeadingsCds()
        Call GetCityCds()
        Call GetBankBrnCodes()
        Call GetChallanCodes()
        Call GetBankCodes()
        Call GetBankProp()

    End Sub

#End Region

#Region "Form Forms Button"

    ''' <summary>
    ''' One handler serves all the form buttons. btnForm28 and btnForm29 are not listed, which
    ''' matches the FormButton values jumping from 27 to 30.
    ''' </summary>
    Private Sub btnFormButtons_Click(sender As Object, e As EventArgs) Handles btnForm1.Click, btnForm2.Click, btnForm3.Click, btnForm4.Click, btnForm5.Click, btnForm6.Click, btnForm7.Click, btnForm8.Click, btnForm9.Click, btnForm10.Click, btnForm11.Click, btnForm12.Click, btnForm13.Click, btnForm14.Click, btnForm15.Click, btnForm16.Click, btnForm17.Click, btnForm18.Click, btnForm19.Click, btnForm20.Click, btnForm21.Click, btnForm22.Click, btnForm23.Click, btnForm24.Click, btnForm25.Click, btnForm26.Click, btnForm27.Click, btnForm30.Click, btnForm31.Click, btnForm32.Click
        Dim indFormName As String
        ' The caption, not the control name, picks the case, so renaming a button's text changes
        ' which form code it sends.
        indFormName = TryCast(sender, Button).Text
        ' Each case sets FormButton before Show, so frmIDS is already showing or opening when the
        ' new value is in place. The match is exact and case-sensitive, so "ITR 1S" and "ITR 1"
        ' are separate cases, and a caption like "Form-B" without spaces matches nothing.
        Select Case indFormName
            Case "A"
                FormButton = 1
                frmIDS.MdiParent = Me
                frmIDS.Show()
            Case "Form - B"
                FormButton = 2
                frmIDS.MdiParent = Me
                frmIDS.Show()
            Case "Form - C"
                FormButton = 3
                frmIDS.MdiParent = Me
                frmIDS.Show()
            Case "MR -1"
                FormButton = 4
                frmIDS.MdiParent = Me
                frmIDS.Show()
            Case "DT - 1"
                FormButton = 5
                frmIDS.MdiParent = Me
                frmIDS.Show()
            Case "CA - 2"
                FormButton = 6
                frmIDS.MdiParent = Me
                frmIDS.Show()
            Case "CA - 1"
                FormButton = 7
                frmIDS.MdiParent = Me
                frmIDS.Show()
            Case "CA - 3"
                FormButton = 8
                frmIDS.MdiParent = Me
                frmIDS.Show()
            Case "24Q"
                FormButton = 9
                frmIDS.MdiParent = Me
                frmIDS.Show()
            Case "S - BP"
                FormButton = 10
                frmIDS.MdiParent = Me
                frmIDS.Show()
            Case "S - CG"
                FormButton = 11
                frmIDS.MdiParent = Me
                frmIDS.Show()
            Case "GI - A"
                FormButton = 12
                frmIDS.MdiParent = Me
                frmIDS.Show()
            Case "GI - P"
                FormButton = 13
                frmIDS.MdiParent = Me
                frmIDS.Show()
            Case "Pr. 26Q"
                FormButton = 14
                frmIDS.MdiParent = Me
                frmIDS.Show()
            Case "ITR 23"
                FormButton = 15
                frmIDS.MdiParent = Me
                frmIDS.Show()
            Case "ITR 1"
                FormButton = 16
                frmIDS.MdiParent = Me
                frmIDS.Show()
            Case "ITR 2"
                FormButton = 17
                frmIDS.MdiParent = Me
                frmIDS.Show()
            Case "ITR 3"
                FormButton = 18
                frmIDS.MdiParent = Me
                frmIDS.Show()
            Case "ITR 4"
                FormButton = 19
                frmIDS.MdiParent = Me
                frmIDS.Show()
            Case "ITR 5"
                FormButton = 20
                frmIDS.MdiParent = Me
                frmIDS.Show()
            Case "ITR 6"
                FormButton = 21
                frmIDS.MdiParent = Me
                frmIDS.Show()
            Case "ITR 7"
                FormButton = 22
                frmIDS.MdiParent = Me
                frmIDS.Show()
            Case "ITR 5-17"
                FormButton = 23
                frmIDS.MdiParent = Me
                frmIDS.Show()
            Case "ITR 1S"
                FormButton = 24
                frmIDS.MdiParent = Me
                frmIDS.Show()
            Case "ITR 4-16"
                FormButton = 25
                frmIDS.MdiParent = Me
                frmIDS.Show()
            Case "ITR 1A"
                FormButton = 26
                frmIDS.MdiParent = Me
                frmIDS.Show()
            Case "ITR 2A"
                FormButton = 27
                frmIDS.MdiParent = Me
                frmIDS.Show()
            ' The numbering skips 28 and 29 here, so the caption "ITR 3-17" gives FormButton = 30.
            Case "ITR 3-17"
                FormButton = 30
                frmIDS.MdiParent = Me
                frmIDS.Show()
            Case "ITR 6A"
                FormButton = 31
                frmIDS.MdiParent = Me
                frmIDS.Show()
            Case "ITR 7A"
                FormButton = 32
                frmIDS.MdiParent = Me
                frmIDS.Show()
        End Select


    End Sub


#End Region

#Region "Form View Buttons"
    ''' <summary>
    ''' Routes the five view buttons by caption to their own forms, not to the shared frmIDS.
    ''' </summary>
    Private Sub btnViewButtons_Click(sender As Object, e As EventArgs) Handles btnITRV.Click, btnCmp.Click, btnPrinting.Click, btnValidator.Click, btnchallan.Click
        Dim indButtonText As String


        indButtonText = TryCast(sender, Button).Text

        ' A caption outside these five values falls through and opens nothing.
        Select Case indButtonText

            Case "ITR-V"

                frmITRV.MdiParent = Me
                frmITRV.Show()

            Case "Computations"

                frmComputationDetails.MdiParent = Me
                frmComputationDetails.Show()

            Case "Printing"

                frmPrint.MdiParent = Me
                frmPrint.Show()

            Case "Validator"

                ' Validator is the only view shown without MdiParent, so it opens as a separate
                ' top-level window outside this form.
                frmValidator.Show()

            ' The "Challan" caption opens frmChallan286 as a child of this window.
            Case "Challan"
                frmChallan286.MdiParent = Me
                frmChallan286.Show()
        End Select

    End Sub

#End Region


End Class
