' Builds the notice text for display. A local XML message file in the startup folder is refreshed
' from a web address when it is missing or was last written on an earlier day. The trimmed
' KeyValue text of each update element is then joined together. Due-date reminders from
' DueDateNotification and the shared clsAutoUpdate.strUpdateMsg text are appended after it. Any
' error jumps to one handler, which leaves the function early.
Option Strict Off
Option Explicit On

Imports System.Net
Imports System.Xml

Public Class clsMSG
    Public Function DisplayMsg() As String
        On Error GoTo L1

        Dim objXML As XmlDocument
        Dim objXMLNodeList As XmlNodeList
        Dim objXMLNode As XmlNode
        Dim strMsg As String
        Dim dtLstModDate As Date

        Dim GetUpdMsgFile As Net.WebClient
        Dim GetUpdMsgFile_Request As Net.WebClient

        If (IO.File.Exists(Application.StartupPath & "\BriteRexMsg.xml") = True) Then
            ' Only the date part of the last write time is kept, so the file is fetched again at
            ' most on the first call of each new day. The string from Format is turned back into a
            ' Date under the current culture.
            dtLstModDate = Format(IO.File.GetLastWriteTime(Application.StartupPath & "\BriteRexMsg.xml"), "dd/MM/yyyy")
            If dtLstModDate <> DateTime.Now.Date Then
                GetUpdMsgFile = New WebClient
                GetUpdMsgFile.DownloadFile("https://products.peldedor.com/Temp/BriteRexMsg.xml", Application.StartupPath & "\BriteRexMsg.xml")
            End If
        Else
            GetUpdMsgFile_Request = New WebClient
            GetUpdMsgFile_Request.DownloadFile("https://products.peldedor.com/Temp/BriteRexMsg.xml", Application.StartupPath & "\BriteRexMsg.xml")
        End If
        objXML = New System.Xml.XmlDocument
        ' With no resolver, Load fetches no external DTD or entity that the file might name.
        objXML.XmlResolver = Nothing
        objXML.Load(Application.StartupPath & "\BriteRexMsg.xml")
        strMsg = ""
        objXMLNodeList = objXML.GetElementsByTagName("BriteRexUpdate")
        ' Each BriteRexUpdate element adds its trimmed KeyValue text followed by a blank line.
        ' Empty values add nothing.
        For Each objXMLNode In objXMLNodeList
            Dim strValue As String = Trim(objXMLNode("KeyValue").InnerText())
            If strValue <> "" Then
                strMsg = strMsg & strValue & vbNewLine & vbNewLine
            End If
        Next

        'Due Date Message
        strMsg = strMsg + DueDateNotification()

        strMsg = strMsg + clsAutoUpdate.strUpdateMsg

        ' Trim drops the trailing blank lines left by the last appended entry.
        Return Trim(strMsg)
L0:
        Exit Function
L1:
        ' Errors 5 and 13 end the function silently, and any other error is logged and reported
        ' first. Either way Resume L0 exits without reaching Return, so the caller gets Nothing.
        If Err.Number = 5 Or Err.Number = 13 Then

        Else
            ClsError.LogError("clsMsg - DisplayMSG")
            ClsError.ReportErrors()
        End If
        Resume L0
    End Function

    Private Function DueDateNotification() As String
        Dim strDueMsg As String = ""
        Dim strCurrYear As String = Now.ToString("yyyy")
        Dim strCurrentMonth As String = Now.ToString("MM")
        ' A date gets a reminder when it is 0 to 5 days ahead. On 10/06 the gap to 15/06 is 5 and
        ' the June line is added; on 09/06 (gap 6) or 16/06 (gap -1) it is not.
        Dim intDateDiff As Short = 5
        'For Advance Tax Payment
        If DateDiff(DateInterval.Day, Date.Now.Date, CDate("15/06/" & strCurrYear.ToString)) <= intDateDiff And DateDiff(DateInterval.Day, Date.Now.Date, CDate("15/06/" & strCurrYear.ToString)) >= 0 Then
            strDueMsg = "# Due Date of Advance Tax Payment for Ist Installment is 15/06/" & strCurrYear.ToString & vbNewLine & vbNewLine
        End If

        If DateDiff(DateInterval.Day, Date.Now.Date, CDate("15/09/" & strCurrYear.ToString)) <= intDateDiff And DateDiff(DateInterval.Day, Date.Now.Date, CDate("15/09/" & strCurrYear.ToString)) >= 0 Then
            strDueMsg = strDueMsg & "# Due Date of Advance Tax Payment for 2nd Installment is 15/09/" & strCurrYear.ToString & vbNewLine & vbNewLine
        End If

        If DateDiff(DateInterval.Day, Date.Now.Date, CDate("15/12/" & strCurrYear.ToString)) <= intDateDiff And DateDiff(DateInterval.Day, Date.Now.Date, CDate("15/12/" & strCurrYear.ToString)) >= 0 Then
            strDueMsg = strDueMsg & "# Due Date of Advance Tax Payment for 3rd Installment is 15/12/" & strCurrYear.ToString & vbNewLine & vbNewLine
        End If

        ' Both March dates use the current calendar year, the same as the June, September and
        ' December checks.
        If DateDiff(DateInterval.Day, Date.Now.Date, CDate("15/03/" & strCurrYear.ToString)) <= intDateDiff And DateDiff(DateInterval.Day, Date.Now.Date, CDate("15/03/" & strCurrYear.ToString)) >= 0 Then
            strDueMsg = strDueMsg & "# Due Date of Advance Tax Payment for 4th Installment" & " 15/03/" & strCurrYear.ToString & vbNewLine & vbNewLine
        End If

        If DateDiff(DateInterval.Day, Date.Now.Date, CDate("31/03/" & strCurrYear.ToString)) <= intDateDiff And DateDiff(DateInterval.Day, Date.Now.Date, CDate("31/03/" & strCurrYear.ToString)) >= 0 Then
            strDueMsg = strDueMsg & "# Due Date of Advance Tax Payment for last Installment " & " is 31/03/" & strCurrYear.ToString & vbNewLine & vbNewLine
        End If

        Return (strDueMsg)
    End Function
End Class
