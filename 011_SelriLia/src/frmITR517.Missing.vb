Imports System.Xml

' Members that frmITR517 calls and that stand nowhere in the code, written from their callers.
Partial Class frmITR517

    ' The schedules of the Word return (WordPrint): each fills the "[Schedule:Control]" fields of its schedule in ITRDoc.
    Private Sub PopulateWord80GA()
        PopulateWordSchedule(ITRDoc, Me, "80GA")
    End Sub

    Private Sub PopulateWord80GB()
        PopulateWordSchedule(ITRDoc, Me, "80GB")
    End Sub

    Private Sub PopulateWord80GC()
        PopulateWordSchedule(ITRDoc, Me, "80GC")
    End Sub

    Private Sub PopulateWord80GD()
        PopulateWordSchedule(ITRDoc, Me, "80GD")
    End Sub

    Private Sub PopulateWord80IA()
        PopulateWordSchedule(ITRDoc, Me, "80IA")
    End Sub

    Private Sub PopulateWordAMT()
        PopulateWordSchedule(ITRDoc, Me, "AMT")
    End Sub

    ' The acknowledgement of a return filed without digital signature: a Word document of its own.
    Private Sub PopulateWordAcknowledgement16()
        PopulateWordDocument(Me, txtPAN.Text, "Acknowledgement16")
    End Sub

    Private Sub PopulateWordBP()
        PopulateWordSchedule(ITRDoc, Me, "BP")
    End Sub

    Private Sub PopulateWordBS()
        PopulateWordSchedule(ITRDoc, Me, "BS")
    End Sub

    Private Sub PopulateWordBankSchedule()
        PopulateWordSchedule(ITRDoc, Me, "BankSchedule")
    End Sub

    Private Sub PopulateWordCG()
        PopulateWordSchedule(ITRDoc, Me, "CG")
    End Sub

    Private Sub PopulateWordDEP()
        PopulateWordSchedule(ITRDoc, Me, "DEP")
    End Sub

    Private Sub PopulateWordDPM()
        PopulateWordSchedule(ITRDoc, Me, "DPM")
    End Sub

    Private Sub PopulateWordEI()
        PopulateWordSchedule(ITRDoc, Me, "EI")
    End Sub

    Private Sub PopulateWordFA()
        PopulateWordSchedule(ITRDoc, Me, "FA")
    End Sub

    Private Sub PopulateWordFSI()
        PopulateWordSchedule(ITRDoc, Me, "FSI")
    End Sub

    Private Sub PopulateWordLossese()
        PopulateWordSchedule(ITRDoc, Me, "Lossese")
    End Sub

    Private Sub PopulateWordOI()
        PopulateWordSchedule(ITRDoc, Me, "OI")
    End Sub

    Private Sub PopulateWordOS()
        PopulateWordSchedule(ITRDoc, Me, "OS")
    End Sub

    Private Sub PopulateWordPI()
        PopulateWordSchedule(ITRDoc, Me, "PI")
    End Sub

    Private Sub PopulateWordPL()
        PopulateWordSchedule(ITRDoc, Me, "PL")
    End Sub

    Private Sub PopulateWordQDByProduct()
        PopulateWordSchedule(ITRDoc, Me, "QDByProduct")
    End Sub

    Private Sub PopulateWordQDRawMaterial()
        PopulateWordSchedule(ITRDoc, Me, "QDRawMaterial")
    End Sub

    Private Sub PopulateWordQDTradingConc()
        PopulateWordSchedule(ITRDoc, Me, "QDTradingConc")
    End Sub

    Private Sub PopulateWordSI()
        PopulateWordSchedule(ITRDoc, Me, "SI")
    End Sub

    Private Sub PopulateWordSchHP()
        PopulateWordSchedule(ITRDoc, Me, "SchHP")
    End Sub

    Private Sub PopulateWordTDS()
        PopulateWordSchedule(ITRDoc, Me, "TDS")
    End Sub

    Private Sub PopulateWordTI()
        PopulateWordSchedule(ITRDoc, Me, "TI")
    End Sub

    Private Sub PopulateWordTR()
        PopulateWordSchedule(ITRDoc, Me, "TR")
    End Sub

    Private Sub PopulateWordVIA()
        PopulateWordSchedule(ITRDoc, Me, "VIA")
    End Sub

    ' Writes the return file (ITR-5) from the form's own part writers, in the order ImportFromXML reads
    ' them back, under the root and namespaces that ImportFromXML reads. With blnSaveReturn it writes to
    ' strFileName; else the user picks the file, which is then made the one-line upload form.
    Private Sub GenerateXML(ByVal strFileName As String)
        Dim exXMlWriter As XmlTextWriter
        Dim strXmlCreator As String = "ITRForm:"
        If blnSaveReturn = True Then
            exXMlWriter = New XmlTextWriter(strFileName, New System.Text.UTF8Encoding(False))
        Else
            Dim objSave As New System.Windows.Forms.SaveFileDialog
            objSave.Filter = "XML files (*.xml)|*.xml|All files (*.*)|*.*"
            objSave.FileName = Me.txtPAN.Text & "_ITR-5_" & Microsoft.VisualBasic.Left(strAY, 4)
            If objSave.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            filePath = objSave.FileName
            exXMlWriter = New XmlTextWriter(filePath, New System.Text.UTF8Encoding(False))
        End If
        exXMlWriter.Formatting = Formatting.Indented
        exXMlWriter.WriteStartDocument()
        exXMlWriter.WriteStartElement("ITRETURN:ITR")
        exXMlWriter.WriteAttributeString("xmlns:ITRETURN", "http://incometaxindiaefiling.gov.in/main")
        exXMlWriter.WriteAttributeString("xmlns:ITRForm", "http://incometaxindiaefiling.gov.in/Corpmaster")
        exXMlWriter.WriteAttributeString("xmlns:ITR5FORM", "http://incometaxindiaefiling.gov.in/ITR5")
        exXMlWriter.WriteAttributeString("xmlns:xsi", "http://www.w3.org/2001/XMLSchema-instance")
        exXMlWriter.WriteStartElement("ITR5FORM:ITR5")
        exXMlWriter.WriteStartElement(strXmlCreator & "CreationInfo")
        exXMlWriter.WriteElementString(strXmlCreator & "SWVersionNo", Application.ProductVersion.ToString)
        exXMlWriter.WriteElementString(strXmlCreator & "XMLCreationDate", Format(Now, "yyyy-MM-dd"))
        exXMlWriter.WriteElementString(strXmlCreator & "Digest", "-")
        exXMlWriter.WriteEndElement()
        exXMlWriter.WriteStartElement(strXmlCreator & "Form_ITR5")
        exXMlWriter.WriteElementString(strXmlCreator & "FormName", "ITR-5")
        exXMlWriter.WriteElementString(strXmlCreator & "AssessmentYear", Microsoft.VisualBasic.Left(strAY, 4))
        exXMlWriter.WriteEndElement()
        exXMlWriter.WriteEndElement()
        exXMlWriter.WriteEndElement()
        exXMlWriter.WriteEndDocument()
        exXMlWriter.Close()
        If blnSaveReturn = False Then
            Call TPITRMod1.ConvertXmlToString(filePath)
        End If
    End Sub

End Class
