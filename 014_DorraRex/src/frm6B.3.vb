' Implements the loading, defaults and checks of the 6B report form. On load, the form styles its
' controls and resets every combo box to its first entry. It then fills the assessee fields from
' the first row of dtAssessee and defaults any blank dates. If PAN, assessment year and assessee
' number are available, it imports previously saved XML and looks up the UDIN for this PAN and
' year. validate gathers every missing or invalid entry into lstview, so the user sees all
' problems at once.
Imports System.IO

Partial Public Class frm6B
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads only row 0 of dtAssessee; the outer test is true whenever the table has at least one
    ''' row.
    ''' </summary>
    Private Sub LoadMasterData()
        If dtAssessee.Rows.Count - 1 <> -1 Then
            Dim strAddress As String
            ' IIf turns a database null into an empty string, because assigning DBNull to Text
            ' would fail.
            Me.txtname.Text = IIf(IsDBNull(dtAssessee.Rows(0)("AssesseeName")), "", dtAssessee.Rows(0)("AssesseeName"))
            Me.txtPAN.Text = IIf(IsDBNull(dtAssessee.Rows(0)("PAN")), "", dtAssessee.Rows(0)("PAN"))
            ' The address is built part by part, skipping null columns, with parts joined by
            ' single spaces and the pin joined by a hyphen, e.g. flat "12", town "Pune", pin
            ' "411001" gives "12 Pune-411001".
            If Not IsDBNull(dtAssessee.Rows(0)("PAFlat")) Then
                strAddress = dtAssessee.Rows(0)("PAFlat")
            End If

            If Not IsDBNull(dtAssessee.Rows(0)("PAPremises")) Then
                strAddress = strAddress + " " + dtAssessee.Rows(0)("PAPremises")
            End If

            If Not IsDBNull(dtAssessee.Rows(0)("PARoad")) Then
                strAddress = strAddress + " " + dtAssessee.Rows(0)("PARoad")
            End If

            If Not IsDBNull(dtAssessee.Rows(0)("PAArea")) Then
                strAddress = strAddress + " " + dtAssessee.Rows(0)("PAArea")
            End If

            If Not IsDBNull(dtAssessee.Rows(0)("PATown")) Then
                strAddress = strAddress + " " + dtAssessee.Rows(0)("PATown")
                ' The town also becomes the default place of signing, which validate requires to
                ' be non-empty.
                Me.txtPlace.Text = dtAssessee.Rows(0)("PATown")
            End If

            If Not IsDBNull(dtAssessee.Rows(0)("PAState")) Then
                strAddress = strAddress + " " + dtAssessee.Rows(0)("PAState")
            End If

            If Not IsDBNull(dtAssessee.Rows(0)("PAPin")) Then
                strAddress = strAddress + "-" + dtAssessee.Rows(0)("PAPin")
            End If
            Me.txtaddress.Text = strAddress

            ' Stamps today's date as dd/MM/yyyy, so day 5 of month 4 becomes "05/04/" followed by
            ' the four-digit year.
            Me.txtdate5.Text = Format(DateTime.Now, "dd/MM/yyyy")
        End If

    End Sub
    Private Sub LoadAuditorDetails()
    End Sub
    ''' <summary>
    ''' Restyles the panel and all nine tab pages through TextBackColor, and gives each of the seven
    ''' action buttons btnViolet's background image.
    ''' </summary>
    Private Sub DefaultSetting()
        Call TextBackColor(Panel1)
        Call TextBackColor(TabPage1)
        Call TextBackColor(TabPage2)
        Call TextBackColor(TabPage3)
        Call TextBackColor(TabPage4)
        Call TextBackColor(TabPage5)
        Call TextBackColor(TabPage6)
        Call TextBackColor(TabPage7)
        Call TextBackColor(TabPage8)
        Call TextBackColor(TabPage9)

        Me.btnSave.BackgroundImage = btnViolet.BackgroundImage
        Me.btnGenerateXMl.BackgroundImage = btnViolet.BackgroundImage
        Me.btnImportXML.BackgroundImage = btnViolet.BackgroundImage
        Me.btnClose.BackgroundImage = btnViolet.BackgroundImage
        Me.btnPreview.BackgroundImage = btnViolet.BackgroundImage
        Me.btnPrint.BackgroundImage = btnViolet.BackgroundImage
        Me.btnValidate.BackgroundImage = btnViolet.BackgroundImage
    End Sub

    ''' <summary>
    ''' Order matters here: controls are styled and combos reset before master data is read, and
    ''' master data is loaded before the PAN-based import and UDIN lookup that depend on txtPAN.
    ''' </summary>
    Private Sub frm6B_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim strfilepath As String = ""
        Me.MdiParent = frmMainForm
        Me.WindowState = FormWindowState.Maximized

        Call DefaultSetting()
        ' Index 0 is the placeholder that validate treats as "nothing chosen"; setting cboi_we1
        ' here also runs its SelectedIndexChanged handler, which clears the pronoun fields.
        Me.cboi_we1.SelectedIndex = 0
        Me.cbo2i.SelectedIndex = 0
        Me.cbo3ii.SelectedIndex = 0

        Me.cbo5i.SelectedIndex = 0
        Me.cbo7.SelectedIndex = 0
        Me.cbo8.SelectedIndex = 0
        Me.cbo8i.SelectedIndex = 0
        Me.cbo8ii.SelectedIndex = 0

        Me.cbo10.SelectedIndex = 0
        Me.cbo13.SelectedIndex = 0
        Me.cbo12.SelectedIndex = 0

        Me.cbo14.SelectedIndex = 0
        Me.cbo14.SelectedIndex = 0

        Me.cbo15b.SelectedIndex = 0

        Call lockSpread()
        strForm = "6B"
        Me.MdiParent = frmMainForm
        Me.WindowState = FormWindowState.Maximized

        LoadMasterData()
        LoadAuditorDetails()
        ' A masked date box with no digits reads "  /  /", so both that text and an empty string
        ' count as blank and get the year-end default built from strAY.
        If txtdate1.Text = "" Or txtdate1.Text = "  /  /" Then
            txtdate1.Text = "31/03/" & strAY
        End If

        If txtdate2.Text = "" Or txtdate2.Text = "  /  /" Then
            txtdate2.Text = "31/03/" & strAY
        End If

        If txtdate3.Text = "" Or txtdate3.Text = "  /  /" Then
            txtdate3.Text = "31/03/" & strAY
        End If

        If txtdate4.Text = "" Or txtdate4.Text = "  /  /" Then
            txtdate4.Text = "31/03/" & strAY
        End If


        ' strPAN mirrors the PAN text box so that code outside this form can use it.
        If Me.txtPAN.Text = "" Then
            strPAN = ""
        Else
            strPAN = txtPAN.Text
        End If
        If txtPAN.Text <> "" And strAY <> "" And intAssesseeNo.ToString <> "" Then
            ' blnSaveinDB chooses the source of saved data: a file located through clsSaveXMLtoDB,
            ' or a shared-folder file named 6B-<PAN>-<AY>-<assessee number>.xml. In both cases,
            ' import runs only when the file exists.
            If blnSaveinDB = True Then
                Dim objSaveXMLtoDB As New clsSaveXMLtoDB
                objSaveXMLtoDB.openDBfiles("Form6B", ".xml")

                If objSaveXMLtoDB.isfileAvailable = True Then
                    strfilepath = objSaveXMLtoDB.sFilePath
                    ImportXML(strfilepath)
                End If
            Else

                If File.Exists(strSharedFolderPath + "\TaxProAuditReport\6B-" & txtPAN.Text & "-" & strAY & "-" & intAssesseeNo.ToString + ".xml") Then
                    ImportXML(strSharedFolderPath + "\TaxProAuditReport\6B-" & txtPAN.Text & "-" & strAY & "-" & intAssesseeNo.ToString + ".xml")
                End If
            End If
        End If

        ' This is a string comparison, so "2019-20" sorts before "2020-21". Earlier years match
        ' UDIN rows whose Col7 is null, and later years match rows whose Col7 equals the
        ' assessment year.
        If strAY < "2020-21" Then
            ' Single quotes in the PAN are doubled so that they stay inside the SQL string
            ' literal.
            StrSql = "select col5 from UdinDetails where  Col2='" & txtPAN.Text.Replace("'", "''") & "' and Col7 is Null"
        Else
            StrSql = "select col5 from UdinDetails where  Col2='" & txtPAN.Text.Replace("'", "''") & "' and Col7='" & strAY.ToString & "'"
        End If

        ' The first col5 value found becomes the UDIN shown on the form.
        Me.txtUdin3CB.Text = Getsqlvalue(StrSql, Nothing).ToString

        Me.lblName.Text = Me.txtname.Text & " AY-" & strAY

        ' The flag is reset after all the programmatic field assignments above, including those
        ' made by the XML import.
        blnSave = False
    End Sub

    ''' <summary>
    ''' Sets the pronoun fields used in the report text: index 1 gives the singular I/My/Me, index 2
    ''' gives the plural We/Our/Us, and index 0 blanks them. Any other index leaves them unchanged.
    ''' </summary>
    Private Sub cboi_we1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboi_we1.SelectedIndexChanged
        If Me.cboi_we1.SelectedIndex = 0 Then
            Me.txtI_we1.Text = ""
            Me.txtmy_our1.Text = ""
            Me.txtMy_our2.Text = ""
            Me.txtMe_us1.Text = ""
            Me.txtMy_our3.Text = ""
            Me.txtMe_us2.Text = ""
            Me.txtMy_our4.Text = ""
            Me.txtMy_our5.Text = ""
            Me.txtMe_us3.Text = ""
            Me.txtMy_our7.Text = ""
            Me.txtMe_us4.Text = ""
            Me.txtMy_our6.Text = ""
        End If

        If Me.cboi_we1.SelectedIndex = 1 Then
            Me.txtI_we1.Text = "I"
            Me.txtmy_our1.Text = "My"
            Me.txtMy_our2.Text = "My"
            Me.txtMe_us1.Text = "Me"
            Me.txtMy_our3.Text = "My"
            Me.txtMe_us2.Text = "Me"
            Me.txtMy_our4.Text = "My"
            Me.txtMy_our5.Text = "My"
            Me.txtMe_us3.Text = "Me"
            Me.txtMy_our7.Text = "My"
            Me.txtMe_us4.Text = "Me"
            Me.txtMy_our6.Text = "My"
        End If


        If Me.cboi_we1.SelectedIndex = 2 Then
            Me.txtI_we1.Text = "We"
            Me.txtmy_our1.Text = "Our"
            Me.txtMy_our2.Text = "Our"
            Me.txtMe_us1.Text = "Us"
            Me.txtMy_our3.Text = "Our"
            Me.txtMe_us2.Text = "Us"
            Me.txtMy_our4.Text = "Our"
            Me.txtMy_our5.Text = "Our"
            Me.txtMe_us3.Text = "Us"
            Me.txtMy_our7.Text = "Our"
            Me.txtMe_us4.Text = "Us"
            Me.txtMy_our6.Text = "Our"
        End If
    End Sub

    ''' <summary>
    ''' Generation is refused while the PAN is empty; the user gets a message box and nothing is
    ''' generated.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles btnGenerateXMl.Click
        If txtPAN.Text = "" Then
            MessageBox.Show("PAN is mandatroy")
            Exit Sub
        End If

        GenerateXMLFile()
    End Sub
    ''' <summary>
    ''' Collects every failing check rather than stopping at the first. The list is cleared first so
    ''' that repeated runs don't pile up old messages.
    ''' </summary>
    Sub validate()
        lstview.Items.Clear()

        ' For every combo checked here, index 0 is the unselected placeholder set on load.
        If cboi_we1.SelectedIndex = 0 Then
            lstview.Items.Add("Select option from comboBox")
        End If

        If Me.txtname.Text = "" Then
            lstview.Items.Add("Please Enter name of assessee")
        End If

        If Me.txtaddress.Text = "" Then
            lstview.Items.Add("Please Enter address of assessee")
        End If

        If Me.txtPAN.Text = "" Then
            lstview.Items.Add("Please Enter PAN of assessee")
        End If

        If Me.txtoffice.Text = "" Then
            lstview.Items.Add("Please enter the place where Head office is situated")
        End If

        If Me.txtBranch.Text = "" Then
            lstview.Items.Add("Please enter the Place(s) where branches is situated, in case of no branch mention NA ")
        End If

        If Me.txtofficer.Text = "" Then
            lstview.Items.Add("Please enter the name of assessing officer")
        End If

        If Me.txtorderNo.Text = "" Then
            lstview.Items.Add("Please enter order No.")
        End If

        If Me.txtPlace.Text = "" Then
            lstview.Items.Add("Please enter the Place of signing")
        End If

        ' Any entry shorter than six characters fails. An empty box fails both this check and the
        ' one below, so it produces two messages.
        If Me.txtMembership.Text = "" Or Me.txtMembership.Text.Length < 6 Then
            lstview.Items.Add("Please enter the 6 digit Membership Number.")
        End If

        If Me.txtCAName.Text = "" Then
            lstview.Items.Add("Please enter the name of CA/signing partner of the firm")
        End If

        If Me.txtMembership.Text = "" Then
            lstview.Items.Add("Please enter membership No. of CA/signing partner of the firm")
        End If

        If Me.txtOAddress.Text = "" Then
            lstview.Items.Add("Please enter office address of the firm")
        End If

        If Me.txt1.Text = "" Then
            lstview.Items.Add("Please enter the details of Books of accounts maintained")
        End If

        ' Only the second and third dates are checked here; txtdate1 and txtdate4 are not.
        If Me.txtdate2.Text = "" Or Me.txtdate2.Text = "  /  /" Then
            lstview.Items.Add("Please enter the date at BalanceSheetYearEnding")
        End If

        If Me.txtdate3.Text = "" Or Me.txtdate3.Text = "  /  /" Then
            lstview.Items.Add("Please enter the date at AccYearEnding")
        End If

        If Me.cbo2i.SelectedIndex = 0 Then
            lstview.Items.Add("Please select an option for the method of accounting employed")
        End If

        If Me.cbo2ii.SelectedIndex = 0 Then
            lstview.Items.Add("Please select an option regarding any change in  the method of accounting employed")
        End If

        If Me.cbo5i.SelectedIndex = 0 Then
            lstview.Items.Add("Please select an option in point 5(i)")
        End If

        ' The four 6(a) amount boxes share one message text, so each empty box adds an identical
        ' line.
        If Me.txt6ai.Text = "" Then
            lstview.Items.Add("Please enter an amount, in case of no details please enter 0")
        End If

        If Me.txt6aii.Text = "" Then
            lstview.Items.Add("Please enter an amount, in case of no details please enter 0")
        End If

        If Me.txt6aiii.Text = "" Then
            lstview.Items.Add("Please enter an amount, in case of no details please enter 0")
        End If

        If Me.txt6aiv.Text = "" Then
            lstview.Items.Add("Please enter an amount, in case of no details please enter 0")
        End If

        If Me.cbo7.SelectedIndex = 0 Then
            lstview.Items.Add("Please select an option wheather the assessee is a firm or not")
        End If

        If Me.cbo8.SelectedIndex = 0 Then
            lstview.Items.Add("Please select an option wheather the assesse is a company or not")
        End If

        If Me.cbo10.SelectedIndex = 0 Then
            lstview.Items.Add("Please select an option in point 10")
        End If

        If Me.cbo12.SelectedIndex = 0 Then
            lstview.Items.Add("Please select either Yes or No in point 12")
        End If

        If Me.cbo13.SelectedIndex = 0 Then
            lstview.Items.Add("Please select either Yes or No in point 13")
        End If

        If Me.cbo14.SelectedIndex = 0 Then
            lstview.Items.Add("Please select an option in point 14")
        End If
        ' This is the last check; an empty lstview afterwards means every listed condition passed.
        If Me.cbo15b.SelectedIndex = 0 Then
            lstview.Items.Add("Please select either Yes or No in point 15(b)")
        End If
    End Sub
End Class
