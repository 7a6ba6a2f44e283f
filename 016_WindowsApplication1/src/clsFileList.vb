Public Class clsFileList

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Builds a comma-separated list of assessee numbers that have an intimation PDF for
    ''' BriteRexMain.strAY. For example, "1001 AY 143Intimation.pdf" and "1002 AY 143Intimation.pdf"
    ''' give "1001,1002" when strAY equals "AY". Returns an empty string when nothing matches.
    ''' </summary>
    Function GetAssesseeList() As String
        Dim strAccessNos As String = ""
        If BriteRexMain.strSharedFolderPath & "\e-Return Ack" <> "" Then
            ' Throws if the "e-Return Ack" folder does not exist.
            Dim arrFiles() As String = System.IO.Directory.GetFiles(BriteRexMain.strSharedFolderPath & "\e-Return Ack")
            Dim strFileName As String
            Dim I As Short = 0
            For Each struFile In arrFiles
                strFileName = struFile.Substring(struFile.LastIndexOf("\") + 1)
                If strFileName.EndsWith("143Intimation.pdf") Then
                    ' Matching names need at least one space: field 0 is the assessee number and
                    ' field 1 the assessment year.
                    Dim arrSplitName() As String = strFileName.Split(" ")
                    If BriteRexMain.strAY = arrSplitName(1) Then
                        If strAccessNos = "" Then
                            strAccessNos = arrSplitName(0)
                        Else
                            strAccessNos = strAccessNos & "," & arrSplitName(0)
                        End If
                    End If
                End If
            Next
            GetAssesseeList = strAccessNos
        Else

        End If
    End Function

End Class
