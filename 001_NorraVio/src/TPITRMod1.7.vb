' Maps income-tax return form numbers and an assessment-year setting to schema file names, then
' validates a return XML file against the chosen schema. Validation is done either by an external
' validator program or in-process. ITRSelection picks the schema and dispatches. SchemaValidation
' builds the reading chain and reads the whole document, while ValidationCallback collects each
' schema message into a log file or a string. The two validation methods share the XMLValidation
' fields, so the readers and the log must be set up before any callback fires.
Imports System.Xml
Imports System.Xml.Schema

Partial Module TPITRMod1

    ''' <summary>
    ''' Only SALARY is numbered explicitly; each later member takes the previous value plus one, so
    ''' HOUSEPROPERTY is 2 and BFLA is 8.
    ''' </summary>
    Public Enum IncomeHead
        SALARY = 1
        HOUSEPROPERTY
        BUSINESSPROFESSION
        STCG
        LTCG
        OTHERSOURCES
        CYLA
        BFLA
    End Enum

    ''' <summary>
    ''' Returns True only for an exact, case-sensitive match with one of the ten listed section
    ''' codes, so "80IB" gives True while "80ib" or " 80IB" gives False.
    ''' </summary>
    Public Function BeforeDueDateSction(ByVal strScetion As String) As Boolean

        Select Case strScetion
            Case "80IA", "80IAB", "80IB", "80IBA", "80IC", "80JJA", "80JJAA", "80QQB", "80RRB", "80LA"
                BeforeDueDateSction = True
            Case Else
                BeforeDueDateSction = False
        End Select

    End Function

End Module

Public Class XMLValidation
    Public Mreader As XmlValidatingReader
    Public Mtreader As XmlTextReader
    Public ErrorFile As String
    Public blnValidFile As Boolean
    Public strErrDetails As String

    Sub New()
        Mreader = Nothing
        Mtreader = Nothing
        blnValidFile = True
    End Sub

    Sub ITRSelection(ByVal ITRNo As String, Optional ByVal myXML As String = "")
        Dim XMLFileName As String = ""
        Dim SchemaPath As String
        ' strAY is compared as text, not as a number, so "2021-22" >= "2020-21" holds character by
        ' character and selects the 2020 schemas. Only the 2020 branch has the "U" form variants,
        ' so "1U" in an earlier year leaves XMLFileName empty.
        If strAY >= "2020-21" Then
            Select Case ITRNo
                Case "1"
                    XMLFileName = "ITR-1_2020_Main.xsd"
                Case "2"
                    XMLFileName = "ITR-2_2020_Main.xsd"
                Case "3"
                    XMLFileName = "ITR-3_2020_Main.xsd"
                Case "4"
                    XMLFileName = "ITR-4_2020_Main.xsd"
                Case "5"
                    XMLFileName = "ITR-5_2020_Main.xsd"
                Case "6"
                    XMLFileName = "ITR-6_2020_Main.xsd"
                Case "7"
                    XMLFileName = "ITR-7_2020_Main.xsd"
                Case "1U"
                    XMLFileName = "ITR-1_U_2020_Main.xsd"
                Case "2U"
                    XMLFileName = "ITR-2U_2020_Main.xsd"
                Case "3U"
                    XMLFileName = "ITR-3U_2020_Main.xsd"
                Case "4U"
                    XMLFileName = "ITR-4U_2020_Main.xsd"
                Case "5U"
                    XMLFileName = "ITR-5U_2020_Main.xsd"
                Case "6U"
                    XMLFileName = "ITR-6U_2020_Main.xsd"
                Case "7U"
                    XMLFileName = "ITR-7U_2020_Main.xsd"
            End Select
        ElseIf strAY >= "2019-20" Then
            Select Case ITRNo
                Case "1"
                    XMLFileName = "ITR-1_2019_Main.xsd"
                Case "2"
                    XMLFileName = "ITR-2_2019_Main.xsd"
                Case "3"
                    XMLFileName = "ITR-3_2019_Main.xsd"
                Case "4"
                    XMLFileName = "ITR-4_2019_Main.xsd"
                Case "5"
                    XMLFileName = "ITR-5_2019_Main.xsd"
                Case "6"
                    XMLFileName = "ITR-6_2019_Main.xsd"
                Case "7"
                    XMLFileName = "ITR-7_2019_Main.xsd"
            End Select
        Else
            Select Case ITRNo
                Case "1"
                    XMLFileName = "ITR-1_2018_Main.xsd"
                Case "2"
                    XMLFileName = "ITR-2_2018_Main.xsd"
                Case "3"
                    XMLFileName = "ITR-3_2018_Main.xsd"
                Case "4"
                    XMLFileName = "ITR-4_2018_Main.xsd"
                Case "5"
                    XMLFileName = "ITR-5_2018_Main.xsd"
                Case "6"
                    XMLFileName = "ITR-6_2018_Main.xsd"
                Case "7"
                    XMLFileName = "ITR-7_2018_Main.xsd"
            End Select
        End If

        ' With an unmatched ITRNo, this becomes the bare folder "\DITSchema\".
        SchemaPath = "\DITSchema\" & XMLFileName
        If myXML = "" Then
            ' With no file given, the schema path is passed as an argument to an external
            ' validator executable in the startup folder instead of validating here.
            Call Shell(Application.StartupPath & "\GalreRen XML Validator.exe " & SchemaPath, vbMaximizedFocus)
        Else
            Call SchemaValidation(myXML, Application.StartupPath & SchemaPath.ToString)
        End If
    End Sub

    ''' <summary>
    ''' Every warning or error marks the file invalid. Position comes from Mtreader, so
    ''' SchemaValidation must assign it before reading starts.
    ''' </summary>
    Sub ValidationCallback(ByVal sender As Object, ByVal args As ValidationEventArgs)
        blnValidFile = False

        If ErrorFile = "" Then
            strErrDetails &= args.Severity.ToString & ": Line No: " & Mtreader.LineNumber.ToString & " Position: " & Mtreader.LinePosition.ToString & " - " & args.Message & vbNewLine
        Else
            strErrDetails = args.Severity.ToString & ": Line No: " & Mtreader.LineNumber.ToString & " Position: " & Mtreader.LinePosition.ToString & " - " & args.Message
            ' Writes to file number 1, which SchemaValidation opens, and VB WriteLine puts the
            ' text in quotes.
            WriteLine(1, strErrDetails)
        End If
    End Sub

    Sub SchemaValidation(ByVal strFilePath As String, ByVal strSchemaPath As String)
        Dim MySchemaCollection As XmlSchemaCollection
        Dim strFolderPath As String

        MySchemaCollection = New XmlSchemaCollection

        ' The log is placed beside the XML file, and any old copy is removed so the log holds only
        ' this run's messages.
        strFolderPath = System.IO.Path.GetDirectoryName(strFilePath)
        ErrorFile = strFolderPath & "\Validation Error.txt"
        If System.IO.File.Exists(ErrorFile) Then
            System.IO.File.Delete(ErrorFile)
        End If

        If ErrorFile = "" Then
            strErrDetails = ""
        Else
            FileOpen(1, ErrorFile, OpenMode.Output)
        End If

        ' A Nothing namespace makes the collection use the schema's own targetNamespace.
        MySchemaCollection.Add(Nothing, New XmlTextReader(strSchemaPath))

        Mtreader = New XmlTextReader(strFilePath)

        Mreader = New XmlValidatingReader(Mtreader)
        ' A resolver of Nothing here leaves the schemas above unused under Mono (every element is reported as
        ' having no schema information), so the reader keeps its default resolver.

        Mreader.Schemas.Add(MySchemaCollection)
        ' The handler must be attached before Read, because with a handler present, validation
        ' problems raise events instead of exceptions.
        Mreader.ValidationType = ValidationType.Schema
        AddHandler Mreader.ValidationEventHandler, AddressOf ValidationCallback
        ' Reading to the end is what drives validation, and the loop body has nothing to do.
        While Mreader.Read
        End While
        Mreader.Close()

        If ErrorFile = "" Then
            MessageBox.Show(strErrDetails)
            Call Shell("notepad.exe " & ErrorFile, vbMaximizedFocus)
        Else
            ' The log file is closed before it is offered for viewing in Notepad below.
            FileClose(1)
        End If

        If blnValidFile = True Then
            MsgBox("Valid XML Return File from DIT XML Validator.", vbInformation)
        Else
            If ErrorFile = "" Then
                MsgBox("Errors Found during validation from XML Schema.", vbCritical)
            Else
                If MsgBox("Errors Found during validation from XML Schema.  Please refer Error log File.", vbCritical + vbYesNo) = vbYes Then
                    Call Shell("notepad.exe " & ErrorFile, vbMaximizedFocus)
                End If
            End If
        End If
    End Sub
End Class
