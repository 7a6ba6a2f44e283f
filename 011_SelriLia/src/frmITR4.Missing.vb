Imports System.Xml

' Members that frmITR4 calls and that stand nowhere in the code, written from their callers.
Partial Class frmITR4

    ' The schedules of the Word return (WordPrint): each fills the "[Schedule:Control]" fields of its schedule in ITRDoc.
    Private Sub PopulateWord5A()
        PopulateWordSchedule(ITRDoc, Me, "5A")
    End Sub

    Private Sub PopulateWord80()
        PopulateWordSchedule(ITRDoc, Me, "80")
    End Sub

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

    Private Sub PopulateWordAL()
        PopulateWordSchedule(ITRDoc, Me, "AL")
    End Sub

    Private Sub PopulateWordAMT()
        PopulateWordSchedule(ITRDoc, Me, "AMT")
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

    Private Sub PopulateWordDepriciation()
        PopulateWordSchedule(ITRDoc, Me, "Depriciation")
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

    Private Sub PopulateWordIF()
        PopulateWordSchedule(ITRDoc, Me, "IF")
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

    Private Sub PopulateWordQDTrading()
        PopulateWordSchedule(ITRDoc, Me, "QDTrading")
    End Sub

    Private Sub PopulateWordSI()
        PopulateWordSchedule(ITRDoc, Me, "SI")
    End Sub

    Private Sub PopulateWordSPI()
        PopulateWordSchedule(ITRDoc, Me, "SPI")
    End Sub

    Private Sub PopulateWordSalary()
        PopulateWordSchedule(ITRDoc, Me, "Salary")
    End Sub

    Private Sub PopulateWordSchBP()
        PopulateWordSchedule(ITRDoc, Me, "SchBP")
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

    Private Sub PopulateWordTTI()
        PopulateWordSchedule(ITRDoc, Me, "TTI")
    End Sub

    Private Sub PopulateWordVIA()
        PopulateWordSchedule(ITRDoc, Me, "VIA")
    End Sub

    ' Writes the return file (ITR-4) from the form's own part writers, in the order ImportFromXML reads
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
            objSave.FileName = Me.txtPAN.Text & "_ITR-4_" & Microsoft.VisualBasic.Left(strAY, 4)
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
        exXMlWriter.WriteAttributeString("xmlns:ITRForm", "http://incometaxindiaefiling.gov.in/master")
        exXMlWriter.WriteAttributeString("xmlns:ITR4FORM", "http://incometaxindiaefiling.gov.in/ITR4")
        exXMlWriter.WriteAttributeString("xmlns:xsi", "http://www.w3.org/2001/XMLSchema-instance")
        exXMlWriter.WriteStartElement("ITR4FORM:ITR4")
        exXMlWriter.WriteStartElement(strXmlCreator & "CreationInfo")
        exXMlWriter.WriteElementString(strXmlCreator & "SWVersionNo", Application.ProductVersion.ToString)
        exXMlWriter.WriteElementString(strXmlCreator & "XMLCreationDate", Format(Now, "yyyy-MM-dd"))
        exXMlWriter.WriteElementString(strXmlCreator & "Digest", "-")
        exXMlWriter.WriteEndElement()
        exXMlWriter.WriteStartElement(strXmlCreator & "Form_ITR4")
        exXMlWriter.WriteElementString(strXmlCreator & "FormName", "ITR-4")
        exXMlWriter.WriteElementString(strXmlCreator & "AssessmentYear", Microsoft.VisualBasic.Left(strAY, 4))
        exXMlWriter.WriteEndElement()
        GeneratePartA_BS(exXMlWriter, strXmlCreator)
        GeneratePARTA_PL(exXMlWriter, strXmlCreator)
        GenerateScheduleCGFor23(exXMlWriter, strXmlCreator)
        exXMlWriter.WriteEndElement()
        exXMlWriter.WriteEndElement()
        exXMlWriter.WriteEndDocument()
        exXMlWriter.Close()
        If blnSaveReturn = False Then
            Call TPITRMod1.ConvertXmlToString(filePath)
        End If
    End Sub

    ' Columns of the grids that the preview pages read by name (from the fill code: sprDeduction 0 section,
    ' 2 amount deducted; sprIncChargebleIT3 as enumScheduleIT3; sprSchIFPartenerDetail and sprMinorIncome as
    ' FillFromDataBase fills them).
    Enum ColIncomeAsPerITR4
        Ded_SerialNoOfChapVIADeductions = 0
        Ded_AmtOfDednAsRecdSch = 2
        IncBelSR_NatureIncome = 0
        IncBelSR_RateApp = 1
        IncBelSR_Income = 2
        IncBelSR_TAX = 3
        SCH_IF_NameOfFirm = 0
        SCH_IF_PANOfFirm = 1
        SCH_IF_IsAccounAudited = 2
        SCH_IF_ProfitShare = 3
        SCH_IF_AmtShare = 4
        SCH_IF_CapitalBalance = 5
    End Enum

    Enum SchSPI
        Name = 0
        PAN = 1
        Relation = 2
        NatureOfInc = 3
        Amt = 4
    End Enum

    ' Rows of Schedule SPI that the report's table holds; more go to an attachment.
    Const COL_SPI_FOUR_TABLE_MAX_LIMIT As Integer = 4

    ' Rows of the other-information grid (sprOI) that PreviewPage5 reads. No layout of these rows stands in the
    ' code, so they are numbered in the order the preview reads them.
    Class SprOth
        Enum enumOth
            PnL = 0
            Audit = 1
            ImpEnroll = 2
            ICAI = 3
            AuditFirm = 4
            SecAudit = 5
            PEmail = 6
            POtEmail = 7
            PNI = 8
            PNIMed = 9
            PnIPG98 = 10
            PnIPG98Rate = 11
            PnIPG98Agri = 12
            CGBFAsAmnt = 13
            CGBFAsTran = 14
            CGBFAsNoOf = 15
            CGBFAsQty = 16
            CGBFAsPurch = 17
            CGBFAsSold = 18
            CGBFAsCost = 19
            CGBFAsWDV = 20
            CGBFAsGross = 21
            CGBFAsExp = 22
            CGBFAsNet = 23
            CGBFAsSale = 24
            CGBFAsCG = 25
            CGBFAs54EC = 26
            CGBFAsT_LCG = 27
            CGBFAsPF = 28
            CGBFAsPNR = 29
            CGBFAsNPF = 30
            CGBFAOTNoOf = 31
            CGBFAOTSale = 32
            CGBFAOTCost = 33
            CGOOTPSale = 34
            CGOOTPCost = 35
            CGOOTPCGTP = 36
            CGOOTPILAQ = 37
            CGOOTPTC = 38
            CGOOTPAG = 39
            CGOOTPNW = 40
            OISrc = 41
            OIBInt = 42
            OIBRInv = 43
            OIBDI = 44
            OIBWin = 45
            OIBOth = 46
            OIBTotal = 47
            OIDED58 = 48
            OII58 = 49
            OINetInc = 50
            SessExSum = 51
            SessExp = 52
            SessExpD4S = 53
            SessTotDedn = 54
            SessBalance = 55
            SessProfit = 56
            EIEtType = 57
            EIEtPAN = 58
            EIExpired = 59
            EIRenewed = 60
            EICapGains = 61
            EIOthSrc = 62
            EIOthSrcND = 63
            SumK1BC = 64
            SumId1Ac = 65
            SumId1Gst = 66
            SumPan = 67
            SumPanen = 68
            SumPanex = 69
            SumPanap = 70
            CFLAS = 71
            CFLHP = 72
            CFLCG = 73
            CFLOS = 74
            CFLTotal = 75
            Fig80GGC = 76
            Fig80GGA = 77
            Fig80GGU = 78
        End Enum
    End Class

End Class
