' Sends one SMS text to a comma-separated list of mobile numbers through a web-service gateway,
' shows the segment count while the message is typed, and keeps a table of saved message subjects,
' texts and template ids. Submit parses the text, then BulkSMSSubmit has ProcessMobileNo clean and
' batch the numbers into strBulkNos, and DoBulkSMS sends each batch through SubmitSMSToGateway and
' SendSMSUsingWebService. The batch arrays and counters are shared form fields that
' ProcessMobileNo fills and DoBulkSMS reads, so they must be reset before each run. blnWorking and
' waiter let Stop end the send loop between batches. Picking a subject loads its text and template
' id from SMSMaster, a second panel edits SMSMaster in a grid, and closing the form saves the
' template id to SMSOption.
Imports System.Threading

Partial Public Class frmSMS
    ''' <summary>
    ''' Set while LoadSubject binds the combo so that cboSubject_SelectedIndexChanged ignores the
    ''' change events that binding raises.
    ''' </summary>
    Private blnLoadList As Boolean
    'Following constants holds maximum length of each SMS standard text messages
    Private Const StdCharSingleSMSLen As Byte = 160
    Private Const StdCharSMSSegmentLen As Byte = 152    '152 char available when concatanating
    '  Following constants holds maximum length of each SMS Unicode text messages
    Private Const UniCharSingleSMSLen As Byte = 70
    Private Const UniCharSMSSegmentLen As Byte = 67     '67 char available when concatanating
    ''' <summary>
    ''' Largest number of recipients joined into one strBulkNos entry, so each gateway call carries
    ''' at most this many numbers.
    ''' </summary>
    Private Const intMaxNosInSingleSubmit As Byte = 100 'Maximum mobile nos for BULK submit 

    Private bsThread As Thread
    ''' <summary>
    ''' DoBulkSMS waits on this for up to 2 seconds between batches, and btnStop_Click signals it so
    ''' that the wait ends at once.
    ''' </summary>
    Private waiter As New AutoResetEvent(False)
    ''' <summary>
    ''' Loop flag for DoBulkSMS: btnSubmit_Click sets it True, and btnStop_Click sets it False so
    ''' the loop exits before its next batch.
    ''' </summary>
    Private blnWorking As Boolean

    ''' <summary>
    ''' Filled by ParseMsgText from index 1 upward, so index 0 is never set, and intColCount holds
    ''' the number of references found.
    ''' </summary>
    Private ColsRefsInMsgText As String()
    Private intColCount As Integer = 0

    Private strSql As String

    Private intStartCol As Integer
    Private intEndCol As Integer
    Private intNosColStartRow As Integer
    Private intNosColEndRow As Integer
    Private intMobileNoColNo As Integer

    ''' <summary>
    ''' One comma-joined string of normalised numbers per gateway call, built by ProcessMobileNo.
    ''' </summary>
    Private strBulkNos() As String
    ''' <summary>
    ''' Parallel to strBulkNos: the number of recipients in each batch, which DoBulkSMS adds to
    ''' intSubmitNosCount after each accepted call.
    ''' </summary>
    Private intBulkNosCount() As Integer
    ''' <summary>
    ''' Column index is the batch and row index is the position in the batch (0 to 100). For each
    ''' valid number it holds that number's index in the split input list. ReDim Preserve can only
    ''' grow the last dimension, which is why batches are the columns.
    ''' </summary>
    Private intBulkValidNosRowIndex(100, 0) As Integer
    Private strSMSText As String
    Private intSubmitNosCount As Integer
    Private intNoOfSmsSegment As Integer
    Private intValidNosCount As Integer
    Private strGatewayResponse As String
    Private blnMessageSubmitted As Boolean
    Private blnMessageScheduled As Boolean

    Private blnWrongColRefDetected As Boolean = False
    Private blnIgnoreWrongColRef As Boolean = False
    Private strMobileColNo As String
    Private Delegate Sub SetControlValueCallback(ByVal oControl As Control, ByVal propName As String, ByVal propValue As Object)

    ''' <summary>
    ''' Sets a control property by name from any thread. Off the UI thread it calls Invoke, which
    ''' runs this same method again on the control's thread. On the UI thread it finds the property
    ''' by reflection with a case-insensitive name match, so "enabled" sets Enabled. If no property
    ''' matches, nothing happens.
    ''' </summary>
    Private Sub SetControlPropertyValue(ByVal oControl As Control, ByVal propName As String, ByVal propValue As Object)
        If oControl.InvokeRequired Then
            Dim d As New SetControlValueCallback(AddressOf SetControlPropertyValue)
            Dim args() As Object = {oControl, propName, propValue}
            oControl.Invoke(d, args)
        Else
            Dim t As Type = oControl.[GetType]()
            Dim props() As System.Reflection.PropertyInfo = t.GetProperties()
            For Each p As System.Reflection.PropertyInfo In props
                If p.Name.ToUpper() = propName.ToUpper() Then
                    p.SetValue(oControl, propValue, Nothing)
                End If
            Next
        End If
    End Sub

#Region "Methods"
    'Count numbers of valid mobile numbers and holds it inside intBulkNosCount  array. 
    'This array holds the number of mobile nos per message submit call 
    Private Sub btnTotalNumbers_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTotalNumbers.Click
        On Error GoTo L1
        If Not String.IsNullOrEmpty(txtMobileNumbers.Text.ToString()) Then
            Me.Cursor = Cursors.WaitCursor
            lblProcessStatus.ForeColor = Color.Black
            ' ProcessMobileNo reads intBulkNosCount(0) for the first number, so it needs at least
            ' one element here.
            ReDim strBulkNos(0), intBulkNosCount(0)
            intValidNosCount = 0
            lblProcessStatus.Text = "Verifying Mobile Numbers List..."
            Call ProcessMobileNo()
            lblProcessStatus.Text = ""
        Else
            MsgBox("Mobile Numbers not provided", MsgBoxStyle.Exclamation, "TaxPro IT - Send SMS - Error")
        End If
L0:     Me.Cursor = System.Windows.Forms.Cursors.Default
        Exit Sub
L1:
        MsgBox("Error at frmSMS - " & "btnTotalNumbers_Click" & Err.Description)
        Resume L0
    End Sub
    'Splits the mobile nos list in txtMobileNumbers into string array strMobileNoList. 
    'Validates each mobile no. Copies valid Mobile numbers to strBulkNos() array.
    'Counts of Valid mobile numbers in intBulkNosCount() array.
    'Copies Row Index of all valid mobile numbers in intBulkValidNosRowIndex() array
    Private Sub ProcessMobileNo()
        On Error GoTo L1
        Dim i As Integer
        Dim varMobileNo As String
        Dim intArrayNumber As Integer = 0
        Dim strMobileNoList(10000) As String

        If strMobileNoList.Length = 0 Or strMobileNoList Is Nothing Then Exit Sub

        'Loop through each mobile number in mobile numbers selection range
        strMobileNoList = Split(txtMobileNumbers.Text, ",")
        ' i is the entry's position in the split list, including blank or invalid entries, and
        ' this is the value recorded in intBulkValidNosRowIndex.
        For i = 0 To strMobileNoList.Length - 1
            varMobileNo = Trim(strMobileNoList(i))
            varMobileNo = Replace(varMobileNo, " ", "")
            varMobileNo = Replace(varMobileNo, "+", "")
            varMobileNo = Replace(varMobileNo, "-", "")
            If varMobileNo = "" Then
                'Number Blank, do nothing
            ElseIf varMobileNo.Substring(0, 1) = "0" Then
                varMobileNo = Microsoft.VisualBasic.Right(varMobileNo, Len(varMobileNo) - 1)
            End If

            If Len(varMobileNo) = 10 Then varMobileNo = "91" & varMobileNo
            If Len(varMobileNo) = 12 Then
                intValidNosCount += 1
                'Increment subscript of strBulkNos() Array which holds mobile numbers
                If intBulkNosCount(intArrayNumber) >= intMaxNosInSingleSubmit Then
                    ' Repaints the form so that the status label stays visible during long lists.
                    Update()
                    intArrayNumber += 1
                    ReDim Preserve strBulkNos(intArrayNumber)
                    ReDim Preserve intBulkNosCount(intArrayNumber)
                    ReDim Preserve intBulkValidNosRowIndex(intMaxNosInSingleSubmit, intArrayNumber)
                    intBulkNosCount(intArrayNumber) = 0
                End If

                'Keeping original Row Index number also into intBulkValidNosRowIndex() Array
                intBulkValidNosRowIndex(intBulkNosCount(intArrayNumber), intArrayNumber) = i
                If intBulkNosCount(intArrayNumber) = 0 Then
                    strBulkNos(intArrayNumber) = varMobileNo
                Else
                    strBulkNos(intArrayNumber) = strBulkNos(intArrayNumber) & "," & varMobileNo
                End If
                intBulkNosCount(intArrayNumber) += 1
            End If
        Next
        txtPhNosCount.Text = intValidNosCount.ToString("N0")
L0: Me.Cursor = System.Windows.Forms.Cursors.Default
        Exit Sub
L1:
        MsgBox("Error at frmSMS - " & "ProcessMobileNo :" & Err.Description)
        Resume L0
    End Sub

    ''' <summary>
    ''' Saves the template id to SMSOption as a single row, creating the row when the table is
    ''' empty, and then closes the form. The error handler resumes at the Close, so the form also
    ''' closes when the save fails.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        On Error GoTo L1
        Dim drRow As DataRow
        Dim strSql As String = "Select * From SMSOption"
        Dim dtSave As DataTable = Connect.GetTable(strSql)
        If dtSave.Rows.Count = 0 Then
            drRow = dtSave.NewRow
        Else
            drRow = dtSave.Rows(0)
        End If

        drRow("TempletId") = Trim(txtTemplate.Text)

        If dtSave.Rows.Count = 0 Then
            dtSave.Rows.Add(drRow)
        End If
        ' Connect.UpdateDataSet receives the same select text that built dtSave.
        Connect.UpdateDataSet(strSql, dtSave)
L0:     Me.Close()
        Exit Sub
L1:
        MsgBox("Error at frmLogin : " & "SaveSMSOption" & vbCrLf & Err.Description, MsgBoxStyle.Information)
        Resume L0
    End Sub

    'Stops the current Bulk SMS process
    Private Sub btnStop_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnStop.Click
        On Error Resume Next
        lblErrorMsg.Visible = True
        lblErrorMsg.Text = "Trying to Stop submission. Application may not respond for few seconds..."
        Update()
        blnWorking = False
        ' Wakes DoBulkSMS from its 2-second wait so that it checks blnWorking straight away.
        waiter.Set()
        bsThread.Join()
        btnSubmit.Enabled = True
        btnStop.Enabled = False
        lblErrorMsg.Visible = False
    End Sub

    ''' <summary>
    ''' Builds a preview grid with one row per valid number, using the same normalisation rules as
    ''' ProcessMobileNo, so both must be kept in step. Every row shows the same text: the message
    ''' plus the signature when that is ticked.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPreview.Click
        On Error GoTo L1
        Dim frmPrevSMS As New frmPreviewSMS
        Dim i As Integer
        Dim varMobileNo As String
        Dim strSMSText As String

        Me.Cursor = Cursors.WaitCursor
        blnIgnoreWrongColRef = False

        'Loop through each mobile number in mobile numbers selection range
        Dim strMobileNoList(10000) As String
        strMobileNoList = Split(txtMobileNumbers.Text, ",")
        If strMobileNoList.Length = 0 Or strMobileNoList Is Nothing Then Exit Sub
        lblProcessStatus.ForeColor = Color.Black
        lblProcessStatus.Text = "Parsing Message Text..."
        Call ParseMsgText()
        intValidNosCount = 0
        For i = 0 To strMobileNoList.Length - 1
            varMobileNo = Trim(strMobileNoList(i))
            varMobileNo = Replace(varMobileNo, " ", "")
            varMobileNo = Replace(varMobileNo, "+", "")
            varMobileNo = Replace(varMobileNo, "-", "")
            If varMobileNo = "" Then
                'Number Blank, do nothing
            ElseIf varMobileNo.Substring(0, 1) = "0" Then
                varMobileNo = Microsoft.VisualBasic.Right(varMobileNo, Len(varMobileNo) - 1)
            End If

            If Len(varMobileNo) = 10 Then varMobileNo = "91" & varMobileNo
            If Len(varMobileNo) = 12 Then
                intValidNosCount += 1
                strSMSText = txtMsgText.Text
                If chkAppendSignature.Checked Then strSMSText = strSMSText & txtSignature.Text
                frmPrevSMS.dgvSMS.Rows.Add(intValidNosCount, varMobileNo, strSMSText)
            End If
        Next
        ' Copies the segment summary already calculated by txtMsgText_TextChanged instead of
        ' working it out again.
        frmPrevSMS.lblTotalSMS.Text = lblNoOfSMS.Text
        frmPrevSMS.ShowDialog()
L0: Me.Cursor = Cursors.Default
        Exit Sub
L1:
        MsgBox("Error at frmSMS _ btnPreview_Click : " & Err.Description)
        Resume L0
    End Sub

    ''' <summary>
    ''' Requires a template id, then a non-empty number list, and then stored login values
    ''' (strSMSUserID, strSMSPassword, strSMSHostName). If any login value is empty, the login form
    ''' opens and nothing is sent.
    ''' </summary>
    Private Sub btnSubmit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSubmit.Click
        On Error GoTo L1
        If txtTemplate.Text = "" Then
            ShowErrorMessage("Please enter Template ID after that click here.")
            Exit Sub
        ElseIf Not String.IsNullOrEmpty(txtMobileNumbers.Text.ToString()) Then
            lblProcessStatus.Text = "Preparing for Message Submit..."
            If strSMSUserID = "" Or strSMSPassword = "" Or strSMSHostName = "" Then
                MsgBox("Provide SMS Login Details")
                frmLogin.Show()
                frmLogin.BringToFront()
                Exit Sub
            End If
            lblErrorMsg.Visible = False
            blnWorking = True
            lblProcessStatus.ForeColor = Color.Black
            lblProcessStatus.Text = "Parsing Message Text..."
            Update()
            Call ParseMsgText()
            btnSubmit.Enabled = False
            btnStop.Enabled = True
            ProgressBar1.Value = 0
            ' Val reads the number at the start of the segment label. For example, " 2 SMS (104
            ' characters left) ..." gives 2.
            intNoOfSmsSegment = CInt(Val(lblNoOfSMS.Text))
            lblSubmitMode.Text = "Using Bulk Submit Mode..."
            Update()
            Call BulkSMSSubmit()
        Else
            MsgBox("Please Enter Mobile No. Column.", MsgBoxStyle.Exclamation, "SMS Excel Plugin - Error")
        End If
L0:     Exit Sub
L1:
        MsgBox("Error at frmSMS - " & "btnSubmit_Click" & Err.Description)
        Resume L0
    End Sub
    'Identifies SMS Excel Column References 
    'Listed in the SMS Text Message like _#A#_
    'This function loops through entire text strMessage,and determines following parameters.
    '1.SMS Excel column reference number i.e _#A#_
    '2.Counts the number of such references in strMessage  
    Protected Sub ParseMsgText()
        On Error GoTo L1
        intColCount = 0
        Dim intUnderscoreStartPos As Integer
        Dim intHashEndPos As Integer
        Dim i As Integer
        For i = 0 To txtMsgText.Text.Length - 1
            intUnderscoreStartPos = txtMsgText.Text.IndexOf("_#", i)
            If intUnderscoreStartPos >= 0 Then
                intColCount += 1
                ' The array grows one slot per match, so the references are stored at indexes 1 to
                ' intColCount.
                ReDim Preserve ColsRefsInMsgText(intColCount)
                intHashEndPos = txtMsgText.Text.IndexOf("#_", intUnderscoreStartPos)
                'Store _#A#_ reference in ColsRefsInMsgText() array
                If intHashEndPos > 0 Then
                    ColsRefsInMsgText(intColCount) = txtMsgText.Text.Substring(intUnderscoreStartPos, intHashEndPos - intUnderscoreStartPos + 2)
                Else
                    intColCount -= 1
                    Exit For
                End If
                ' Moves the loop index past the closing "#_" so that the next IndexOf searches
                ' only the text after this reference.
                i = intHashEndPos + 1
            Else
                Exit For
            End If
        Next
L0:     Exit Sub
L1: Resume L0
    End Sub
    'Submits Bulk SMS using BSWS - BulkSMSWebService.  Called after parsing SMS Excel Column References
    Protected Sub BulkSMSSubmit()
        On Error GoTo L1
        Dim strRetryMinutes As String = ""
        Cursor = Cursors.WaitCursor
        ReDim strBulkNos(0), intBulkNosCount(0)
        ' First dimension 100 gives rows 0 to 100, which covers one batch of
        ' intMaxNosInSingleSubmit numbers.
        ReDim intBulkValidNosRowIndex(100, 0)
        intValidNosCount = 0

        lblProcessStatus.Text = "Verifying Mobile Numbers List..."
        Call ProcessMobileNo() 'Reads Mobile numbers to strBulkNos() array for BULK SEND
        lblProcessStatus.Text = "Communicating with SMS Gateway..."

        blnMessageSubmitted = False
        blnMessageScheduled = False
        intSubmitNosCount = 0
        ' The progress bar counts batches, not numbers, and DoBulkSMS sets it to the batch index
        ' plus one after each call.
        ProgressBar1.Maximum = strBulkNos.Length      'Initially assigns maximum number of individual message calls to pBar maximum

        If intBulkNosCount(0) > 0 Then
            ' Builds the final text once, and every batch receives the same text.
            strSMSText = txtMsgText.Text
            If chkAppendSignature.Checked Then strSMSText = strSMSText & txtSignature.Text
            DoBulkSMS() 'Submits Message Text using Bulk Submit Callong BSWSWebservice
        End If
L0:     Cursor = Cursors.Default
        Exit Sub

L1:
        MsgBox("Error at frmSMS - " + "BulkSMSSubmit " + Err.Description)
        Resume L0
    End Sub
    'Submits the SMS Text messages to the SMS Gateway by calling function SumbitSMSToGateway()
    'State variable 
    'blnWorking       - Denotes state of the condition for the For Loop
    'blnMessageSubmitted - Denotes that MessageSubmitted
    'blnMessageScheduled - Denotes that MessageScheduled
    Private Sub DoBulkSMS()
        On Error GoTo L1
        Dim i As Integer
        For i = 0 To strBulkNos.Length - 1
            On Error GoTo L1
            If blnWorking = False Then Exit For
            strGatewayResponse = ""

            If chkSchedule.Checked = False Then
                ' Both branches pass dtScheduleTime.Text, so the schedule box itself does not
                ' change what is sent.
                strGatewayResponse = SubmitSMSToGateway(strBulkNos(i), strSMSText, txtTemplate.Text, dtScheduleTime.Text)
            Else
                strGatewayResponse = SubmitSMSToGateway(strBulkNos(i), strSMSText, txtTemplate.Text, dtScheduleTime.Text)
            End If
            If Not strGatewayResponse.Contains("Message Submitted") Then
                If strGatewayResponse.Contains("Scheduled Successfully") Then
                    blnMessageScheduled = True
                Else
                    On Error Resume Next
                    lblProcessStatus.Text = "Server Response: " & strGatewayResponse
                    Exit For
                End If
            Else
                blnMessageSubmitted = True  'Set MessageSubmitted status as true
            End If

            ' Counted only for accepted batches, because a rejected reply leaves the loop before
            ' this line.
            intSubmitNosCount += intBulkNosCount(i)
            lblProcessStatus.Text = "Processed batch " & (i + 1).ToString & " of " & strBulkNos.Length.ToString

            ProgressBar1.Value = i + 1
            ' Locks on the event and waits up to 2000 ms between batches. btnStop_Click's Set ends
            ' the wait early.
            SyncLock waiter
                waiter.WaitOne(2000, False)
            End SyncLock
        Next
        SetControlPropertyValue(btnSubmit, "Enabled", True)
        SetControlPropertyValue(btnStop, "Enabled", False)

        ' InStr returns a position, so Or of two positions is non-zero, and therefore True, when
        ' either phrase appears in the last reply.
        If InStr(strGatewayResponse, "Authentication Failed") Or InStr(strGatewayResponse, "UserID, Password is required") Then
            SetControlPropertyValue(lblProcessStatus, "Text", "Authentication Failed, Please Provide Valid UserID and Password")
            Cursor = Cursors.Default
            Exit Sub
        End If

        ' For example, with 250 valid numbers and a second batch that is rejected, 100 is not
        ' equal to 250, so this text is set. It is then followed by the success suffix, because
        ' the first batch did set blnMessageSubmitted.
        If intSubmitNosCount <> intValidNosCount Then SetControlPropertyValue(lblProcessStatus, "Text", "Could not complete the process...!  ")
        If blnMessageSubmitted Then
            SetControlPropertyValue(lblProcessStatus, "Text", lblProcessStatus.Text & " - Message(s) Submitted Successfully to " & _
            intSubmitNosCount.ToString & " number(s).")
        Else
            If blnMessageScheduled Then
                SetControlPropertyValue(lblProcessStatus, "Text", lblProcessStatus.Text & " - Message(s) Scheduled Successfully for delivery at " & dtScheduleTime.Text & " to " & intSubmitNosCount.ToString & " number(s).")
            Else
                SetControlPropertyValue(lblErrorMsg, "Text", "Gateway not reachable, please check your I-net Connection and try again.")
                SetControlPropertyValue(lblErrorMsg, "Visible", True)
            End If
        End If
L0:     Exit Sub
L1:
        MsgBox("Error at frmSMS - " + "DOBulkSMS " + Err.Description)
        Resume L0
    End Sub
    'Sends SMS Using BSWS Web service providing various parameters
    Protected Function SubmitSMSToGateway(ByVal strMobileNos As String, ByVal strTextMsg As String, ByVal strTemplateId As String, Optional ByVal strScheduleDateTime As String = "") As String
        On Error GoTo L1
        Dim strStatus As String
        strStatus = SendSMSUsingWebService(strSMSUserID, strSMSPassword, strMobileNos, strTextMsg, strTemplateId, strScheduleDateTime, 0, "")
        Return strStatus
L0:     Exit Function
L1:
        MsgBox("Error at frmSMS - " & "SubmitSMSToGateway :" & Err.Description)
        Resume L0
    End Function
    'Function sends SMS using Web Service providing various parameters
    Public Function SendSMSUsingWebService(ByVal strUser As String, ByVal strPassword As String, ByVal strRecip As String, ByVal strMsgText As String, ByVal strTemplateId As String, ByVal strSubmitSchedule As String, ByVal bytRetryForMin As Byte, Optional ByVal strSenderID As String = "") As String
        Try
            Dim oBSWebService As New BSWS.BSWS
            Dim oResponse As System.Xml.XmlElement

            oResponse = oBSWebService.SubmitSMSDLT(strUser, strPassword, strRecip, strMsgText, strSubmitSchedule, bytRetryForMin, strSenderID, "", "", "", strTemplateId)
            Return oResponse.InnerText.ToString()

        Catch WebEx As System.Net.WebException
            MsgBox("ScheduleSMS - SendSMSUsingWebService" & WebEx.Message)
            Return ""
        End Try
    End Function
    'Identifies Unicode characters in the SMS Text and calculates the Message Length in repesct of Unicode and Standard Message characters
    Private Sub txtMsgText_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtMsgText.TextChanged
        On Error GoTo L1
        Dim blnUniStrExists As Boolean
        Dim intMsgTextLen As Integer
        Dim intLoopCounter As Integer
        Dim intSMSSegment As Integer
        Dim intCharLeft As Integer

        ' Holds the last index only for this scan; it is set to the full length after the loop.
        intMsgTextLen = txtMsgText.Text.Length - 1
        For intLoopCounter = 0 To intMsgTextLen
            If txtMsgText.Text.Substring(intLoopCounter, 1) > Chr(127) Then
                blnUniStrExists = True
                Exit For
            End If
        Next
        'Total character Length contribution of text message string
        intMsgTextLen = txtMsgText.Text.Length

        If chkAppendSignature.Checked Then
            'Check and add Unicode character present in Signature
            For intLoopCounter = 0 To txtSignature.Text.Length - 1
                If txtSignature.Text.Substring(intLoopCounter, 1) > Chr(127) Then
                    blnUniStrExists = True
                    Exit For
                End If
            Next
            'Total character Length contribution of signature string
            intMsgTextLen += txtSignature.Text.Length
        End If

        If blnUniStrExists Then
            intSMSSegment = CalcNoOfSMSSegment(intMsgTextLen, UniCharSingleSMSLen, UniCharSMSSegmentLen, intCharLeft)
            ' Str puts a leading space before positive numbers, and btnSubmit_Click's Val still
            ' reads the leading count.
            lblNoOfSMS.Text = Str(intSMSSegment) & " SMS (" & Str(intCharLeft) & " characters left) :: " & _
                              "Total Unicode characters: " & Str(intMsgTextLen)
        Else
            intSMSSegment = CalcNoOfSMSSegment(intMsgTextLen, StdCharSingleSMSLen, StdCharSMSSegmentLen, intCharLeft)
            lblNoOfSMS.Text = Str(intSMSSegment) & " SMS (" & Str(intCharLeft) & " characters left) :: " & _
                              "Total Characters: " & Str(intMsgTextLen)
        End If
L0:     Exit Sub
L1:
        MsgBox("Error at frmSMS - txtMsgText_TextChanged :", Err.Description)
        Resume L0
    End Sub
    'Calculates no of SMS segments in strMsgText(Message Text,Subject,Signature)
    'Input :   intMsgLen and Value of MxCharSingleSMS and  MaxCharSMSSegment for SMS with Unicode Characters and Standard Characters 
    'Output:   intCharLeft and No. Of SMS Segments
    Private Function CalcNoOfSMSSegment(ByVal intMsgLen As Integer, ByVal SingleSMSLen As Integer, ByVal SMSSegmentLen As Integer, ByRef intCharLeft As Integer) As Byte
        Dim intSegment As Integer
        If intMsgLen <= SingleSMSLen Then
            intSegment = 1
            intCharLeft = SingleSMSLen * intSegment - intMsgLen
        Else
            intSegment = Int(intMsgLen / SMSSegmentLen) + IIf((intMsgLen Mod SMSSegmentLen) <> 0, 1, 0)
            intCharLeft = SMSSegmentLen * intSegment - intMsgLen
        End If
        Return CByte(intSegment)
    End Function

    'Clears SMS Message Text
    Private Sub btnClearText_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClearText.Click
        txtMsgText.Text = ""
    End Sub

    ''' <summary>
    ''' The signature is enabled only when it will be appended, and the count is rerun because the
    ''' total length changes.
    ''' </summary>
    Private Sub chkAppendSignature_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkAppendSignature.CheckedChanged
        If chkAppendSignature.Checked Then
            txtSignature.Enabled = True
        Else
            txtSignature.Enabled = False
        End If
        Call txtMsgText_TextChanged(sender, New EventArgs())
    End Sub

    Private Sub txtSignature_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtSignature.TextChanged
        Call txtMsgText_TextChanged(sender, New EventArgs())
    End Sub
#End Region

    'Displays login form
    Private Sub btnSMSLogin_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSMSLogin.Click
        frmSmsLogin.Show()
        frmSmsLogin.BringToFront()
    End Sub

    ''' <summary>
    ''' Styles the buttons, loads the saved template id, and fills the number list from one of three
    ''' sources chosen by the global flags. Finally it loads the subject list and sets the form size
    ''' that the master panel later matches.
    ''' </summary>
    Private Sub frmSMS_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error GoTo L1
        TextBackColor(Panel1)
        MouseLeaveEvent(btnCancel)
        MouseLeaveEvent(btnClearText)
        MouseLeaveEvent(btnOpenMaster)
        MouseLeaveEvent(btnPreview)
        MouseLeaveEvent(btnRefresh)
        MouseLeaveEvent(btnSMSLogin)
        MouseLeaveEvent(btnStop)
        MouseLeaveEvent(btnSubmit)
        MouseLeaveEvent(btnTotalNumbers)

        MouseHoverEvent(btnMaximise)
        strSql = "Select TempletId From SMSOption"
        ' GetSqlvalue's result is converted with ToString, so an empty SMSOption table must not
        ' give Nothing here.
        txtTemplate.Text = Connect.GetSqlvalue(strSql, Nothing).ToString()


        If blnSelectedSMS Then
            If frmAssesseeHide.grbHideAssessee.Visible = True Then
                For i As Int16 = 0 To frmAssesseeHide.sprAssesseeHide_Sheet1.NonEmptyRowCount - 1
                    ' Only cells whose text is exactly 10 characters long are taken from columns 4
                    ' and 5. Each one is added with a comma so that ProcessMobileNo can split the
                    ' list.
                    If frmAssesseeHide.sprAssesseeHide_Sheet1.Cells(i, 4).Text.Length = 10 Then
                        If txtMobileNumbers.Text = "" Then
                            txtMobileNumbers.Text = Trim(frmAssesseeHide.sprAssesseeHide_Sheet1.Cells(i, 4).Value)
                        Else
                            txtMobileNumbers.Text = txtMobileNumbers.Text & "," & Trim(frmAssesseeHide.sprAssesseeHide_Sheet1.Cells(i, 4).Value)
                        End If
                    End If

                    If frmAssesseeHide.sprAssesseeHide_Sheet1.Cells(i, 5).Text.Length = 10 Then
                        If txtMobileNumbers.Text = "" Then
                            txtMobileNumbers.Text = Trim(frmAssesseeHide.sprAssesseeHide_Sheet1.Cells(i, 5).Value)
                        Else
                            txtMobileNumbers.Text = txtMobileNumbers.Text & "," & Trim(frmAssesseeHide.sprAssesseeHide_Sheet1.Cells(i, 5).Value)
                        End If
                    End If
                Next
            Else
                txtMobileNumbers.Text = Trim(frmAssesseeIndex.txtMobileNo.Text)
            End If
        Else
            txtMobileNumbers.Text = Trim(strSMSMobileNumbers)
        End If
        Call LoadSubject()
        Me.Size = New Point(930, 781)
L0:     Exit Sub
L1:
        MsgBox("Error at frmSMS : " & "frmSMS_Load " & vbCrLf & Err.Description, MsgBoxStyle.Information)
        Resume L0
    End Sub

    ''' <summary>
    ''' Shows the template editor as Panel2 stretched over the whole form, loads SMSMaster into the
    ''' grid, and sets column 2 (the text) to wrap with multiple lines and no length cap. It then
    ''' sizes each filled row to its text and maps F2 to start editing.
    ''' </summary>
    Private Sub btnOpenMaster_Click(sender As Object, e As EventArgs) Handles btnOpenMaster.Click
        TextBackColor(Panel2)
        MouseHoverEvent(btnSaveM)
        Panel2.Location = New Point(0, 0)
        Panel2.Size = New Point(930, 781)
        Panel2.Visible = True
        Panel2.BringToFront()
        LoadSMSMaster()
        Dim textCellName As New FarPoint.Win.Spread.CellType.TextCellType
        textCellName.WordWrap = True ' Allow multiple lines of text
        textCellName.Multiline = True
        textCellName.MaxLength = 0
        sprMaster_Sheet1.Columns(2).CellType = textCellName
        For j As Int16 = 0 To sprMaster_Sheet1.NonEmptyRowCount - 1
            sprMaster_Sheet1.Rows(j).Height = sprMaster_Sheet1.Rows(j).GetPreferredHeight
        Next
        Dim ip As New FarPoint.Win.Spread.InputMap
        ip = sprMaster.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenFocused)
        ip.Put(New FarPoint.Win.Spread.Keystroke(Keys.F2, Keys.None), FarPoint.Win.Spread.SpreadActions.StartEditing)
        sprMaster.Width = Panel2.Width - 20
    End Sub

    ''' <summary>
    ''' Binds the subject combo to SMSMaster ordered by subject, with SMSSubject shown and ID as the
    ''' value, using either the SQL Server or the MySQL connection. blnLoadList stays True for the
    ''' whole bind and is cleared at L0, so it is also cleared after an error.
    ''' </summary>
    Private Sub LoadSubject()
        On Error GoTo L1
        blnLoadList = True
        Dim dsDisplay As New DataSet
        Dim tblCategory As New DataTable
        Dim strSql As String

        Call Connect.OpenConnection()
        strSql = "Select ID,SMSSubject From SMSMaster Order By SMSSubject"
        If blnIsMySql = False Then
            Dim adp As New SqlClient.SqlDataAdapter
            adp = New SqlClient.SqlDataAdapter(strSql, cnTPIT)
            adp.Fill(dsDisplay, "SMSMaster")
            If dsDisplay.Tables(0).Rows.Count > 0 Then
                Me.cboSubject.DataSource = dsDisplay.Tables("SMSMaster")
                Me.cboSubject.DisplayMember = IIf(IsDBNull(dsDisplay.Tables("SMSMaster").Columns("SMSSubject").ColumnName), "", dsDisplay.Tables("SMSMaster").Columns("SMSSubject").ColumnName)
                Me.cboSubject.ValueMember = IIf(IsDBNull(dsDisplay.Tables("SMSMaster").Columns("ID").ColumnName), "", dsDisplay.Tables("SMSMaster").Columns("ID").ColumnName)
                ' Leaves nothing selected, so the message text is not replaced until the user
                ' picks a subject.
                Me.cboSubject.SelectedIndex = -1
            End If
        Else
            Dim adp As New MySql.Data.MySqlClient.MySqlDataAdapter
            adp = New MySql.Data.MySqlClient.MySqlDataAdapter(strSql, cnTPITMysql)
            adp.Fill(dsDisplay, "SMSMaster")
            If dsDisplay.Tables(0).Rows.Count > 0 Then
                Me.cboSubject.DataSource = dsDisplay.Tables("SMSMaster")
                Me.cboSubject.DisplayMember = IIf(IsDBNull(dsDisplay.Tables("SMSMaster").Columns("SMSSubject").ColumnName), "", dsDisplay.Tables("SMSMaster").Columns("SMSSubject").ColumnName)
                Me.cboSubject.ValueMember = IIf(IsDBNull(dsDisplay.Tables("SMSMaster").Columns("ID").ColumnName), "", dsDisplay.Tables("SMSMaster").Columns("ID").ColumnName)
                Me.cboSubject.SelectedIndex = -1
            End If
        End If
L0:     blnLoadList = False
        Exit Sub
L1:
        MsgBox("Error at frmSMS : " & "LoadSubject " & vbCrLf & Err.Description, MsgBoxStyle.Information)
        Resume L0
    End Sub

    ''' <summary>
    ''' Loads the chosen subject's text and template id. It skips changes during binding, when
    ''' nothing is selected, and when the combo still shows the DataRowView type name before
    ''' DisplayMember applies.
    ''' </summary>
    Private Sub cboSubject_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSubject.SelectedIndexChanged
        Dim lnSelectedRow As Long

        If blnLoadList = True Then Exit Sub
        If cboSubject.SelectedIndex = -1 Then Exit Sub
        If cboSubject.Text = "System.Data.DataRowView" Then Exit Sub
        If cboSubject.Text <> "" Then
            ' Column 0 of the bound row is ID, because of the column order in LoadSubject's
            ' select.
            lnSelectedRow = CLng(Val(cboSubject.Items(cboSubject.SelectedIndex)(0).ToString))
            Call LoadSMSText(lnSelectedRow)
        End If
    End Sub

    ''' <summary>
    ''' Reads one SMSMaster row by ID into the message and template boxes. Setting txtMsgText also
    ''' recalculates the segment label. When no row matches, only the message is cleared and the
    ''' template id is kept.
    ''' </summary>
    Private Sub LoadSMSText(ByVal lnID As Long)
        On Error GoTo L1

        ' lnID is a Long, so only a number is added to the query text.
        strSql = "Select SMSText,TempletId From SMSMaster Where ID =" & lnID.ToString
        If blnIsMySql = False Then
            If cnTPIT.State <> ConnectionState.Open Then
                cnTPIT.Open()
            End If
            Dim comm As New SqlClient.SqlCommand(strSql, cnTPIT)
            Dim DR As SqlClient.SqlDataReader = comm.ExecuteReader

            If DR.HasRows Then
                DR.Read()
                txtMsgText.Text = DR("SMSText").ToString
                txtTemplate.Text = DR("TempletId").ToString
            Else
                txtMsgText.Text = ""
            End If
            DR.Close()
        Else
            Dim DR As MySql.Data.MySqlClient.MySqlDataReader = Connect.GetReaderMysql(strSql)

            If DR.HasRows Then
                DR.Read()
                txtMsgText.Text = DR("SMSText").ToString
                txtTemplate.Text = DR("TempletId").ToString
            Else
                txtMsgText.Text = ""
            End If
            DR.Close()
        End If
L0:     Exit Sub
L1:
        MsgBox("Error at frmSMS: " & "LoadSMSText " & vbCrLf & Err.Description, MsgBoxStyle.Information)
        Resume L0
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        Call LoadSubject()
    End Sub

    Private Sub btnCancel_MouseHover(sender As Object, e As EventArgs) Handles btnCancel.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnCancel_MouseLeave(sender As Object, e As EventArgs) Handles btnCancel.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    Private Sub btnClearText_MouseHover(sender As Object, e As EventArgs) Handles btnClearText.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnClearText_MouseLeave(sender As Object, e As EventArgs) Handles btnClearText.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    Private Sub btnOpenMaster_MouseHover(sender As Object, e As EventArgs) Handles btnOpenMaster.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnOpenMaster_MouseLeave(sender As Object, e As EventArgs) Handles btnOpenMaster.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    Private Sub btnPreview_MouseHover(sender As Object, e As EventArgs) Handles btnPreview.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnPreview_MouseLeave(sender As Object, e As EventArgs) Handles btnPreview.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    Private Sub btnRefresh_MouseHover(sender As Object, e As EventArgs) Handles btnRefresh.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnRefresh_MouseLeave(sender As Object, e As EventArgs) Handles btnRefresh.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    Private Sub btnSMSLogin_MouseHover(sender As Object, e As EventArgs) Handles btnSMSLogin.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnSMSLogin_MouseLeave(sender As Object, e As EventArgs) Handles btnSMSLogin.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    Private Sub btnStop_MouseHover(sender As Object, e As EventArgs) Handles btnStop.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnStop_MouseLeave(sender As Object, e As EventArgs) Handles btnStop.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    Private Sub btnSubmit_MouseHover(sender As Object, e As EventArgs) Handles btnSubmit.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnSubmit_MouseLeave(sender As Object, e As EventArgs) Handles btnSubmit.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    Private Sub btnTotalNumbers_MouseHover(sender As Object, e As EventArgs) Handles btnTotalNumbers.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnTotalNumbers_MouseLeave(sender As Object, e As EventArgs) Handles btnTotalNumbers.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    ''' <summary>
    ''' Toggles the number list between a tall and a short height, and the button caption shows
    ''' which way the next click goes.
    ''' </summary>
    Private Sub btnMaximise_Click(sender As Object, e As EventArgs) Handles btnMaximise.Click
        If btnMaximise.Text = ">>" Then
            btnMaximise.Text = "<<"
            txtMobileNumbers.Size = New Point(446, 407)
        Else
            btnMaximise.Text = ">>"
            txtMobileNumbers.Size = New Point(446, 41)
        End If
    End Sub

    ''' <summary>
    ''' Writes the grid back to SMSMaster. A row whose ID cell is empty or 0 is added as new, and
    ''' any other row updates the table row with that ID. Columns 0 to 3 must stay ID, subject, text
    ''' and template id, matching LoadSMSMaster. Rows not present in the grid are left unchanged.
    ''' </summary>
    Private Sub SaveMaster()
        On Error GoTo L1
        Dim lnId As Long
        strSql = "Select * From SMSMaster"
        Dim drData As DataRow
        Dim dtData As DataTable

        dtData = Connect.GetTable(strSql)
        For i As Int16 = 0 To sprMaster_Sheet1.NonEmptyRowCount - 1
            lnId = CLng(Val(sprMaster_Sheet1.Cells(i, 0).Value))
            If lnId = 0 Then
                drData = dtData.NewRow
            Else
                ' If the ID is not in the table, Select returns an empty array and the (0) index
                ' raises, which goes to L1 and skips the save.
                drData = dtData.Select("ID=" & lnId.ToString)(0)
            End If

            drData("SMSSubject") = sprMaster_Sheet1.Cells(i, 1).Text
            drData("SMSText") = Trim(sprMaster_Sheet1.Cells(i, 2).Text)
            drData("TempletId") = Trim(sprMaster_Sheet1.Cells(i, 3).Text)
            If lnId = 0 Then
                dtData.Rows.Add(drData)
            End If
        Next

        Connect.UpdateDataSet(strSql, dtData)
        Call LoadSMSMaster()
L0:     Exit Sub
L1:
        MsgBox("Error at frmSMSMaster : " & "SaveMaster " & vbCrLf & Err.Description, MsgBoxStyle.Information)
        Resume L0
    End Sub
    ''' <summary>
    ''' Rebinds the grid to SMSMaster ordered by ID, then pads it with blank rows for new entries.
    ''' For example, 4 records show as 15 rows and 20 records show as 30.
    ''' </summary>
    Private Sub LoadSMSMaster()
        On Error GoTo L1

        strSql = "Select ID,SMSSubject,SMSText,TempletId From SMSMaster Order By ID"
        Dim dtDisplay As DataTable = Connect.GetTable(strSql)
        With sprMaster_Sheet1
            'Clear the sheet first
            .RowCount = 0
            .RowCount = dtDisplay.Rows.Count
            .DataSource = dtDisplay
            If dtDisplay.Rows.Count < 15 Then
                .RowCount = 15
            Else
                .RowCount = .RowCount + 10
            End If
        End With
L0:     Exit Sub
L1:
        MsgBox("Error at frmSMSMaster : " & "LoadSMSMaster " & vbCrLf & Err.Description, MsgBoxStyle.Information)
        Resume L0
    End Sub

    ''' <summary>
    ''' The panel closes even if SaveMaster reports an error.
    ''' </summary>
    Private Sub btnSaveM_Click(sender As Object, e As EventArgs) Handles btnSaveM.Click
        Call SaveMaster()
        Panel2.Visible = False
    End Sub

    ''' <summary>
    ''' Passes the character count of the edited text cell in column 2 to ShowMessage.
    ''' </summary>
    Private Sub sprMaster_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprMaster.Change
        If e.Column = 2 Then
            ShowMessage(sprMaster_Sheet1.Cells(e.Row, 2).Text.Length)
        End If
    End Sub

    ''' <summary>
    ''' Adds a blank row on each forward advance, so that entry past the last row keeps going.
    ''' </summary>
    Private Sub sprMaster_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprMaster.Advance
        If e.AdvanceNext Then sprMaster_Sheet1.RowCount += 1
    End Sub
End Class
