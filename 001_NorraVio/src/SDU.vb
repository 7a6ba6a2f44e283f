' Reads filing details out of a form XML file, signs data with a certificate's private key,
' encrypts data and builds the signature XML documents that go with a signed form. GetFormDetails
' fills BasicDetails, and GetSignatureDetailXML combines that with a Base64 signature from
' SignDataWithDSC into a SignatureDtls document. GetSignatureFileXml wraps such a document
' together with an encrypted key and the Base64 certificate from GetCertificateChain.
' EncryptUsingKeyGenerator returns its fresh AES key as Base64, the same form
' EncryptUsingITDPubKey takes as input for RSA encryption. Most public routines catch their own
' exceptions, show a message box and return an empty or default value instead of throwing.
Imports System
Imports System.IO
Imports System.Resources
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates

Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Xml
Imports System.Xml.Serialization

Module SDU
    ''' <summary>
    ''' Returns True either when PAN matches one of the two exempt patterns or when the signing
    ''' certificate's SERIALNUMBER subject field equals the hex SHA-256 of the upper-cased PAN;
    ''' otherwise it returns False. A missing certificate or any other exception is reported in a
    ''' message box and also gives False.
    ''' </summary>
    Public Function IsPANVerifiedWithDSC(SigningCertificate As X509Certificate2, PAN As String) As Boolean
        Dim result As Boolean = False
        Try
            If String.IsNullOrEmpty(PAN) Then Return False

            ' The pattern is not anchored, so it matches anywhere in the string: "EXTA123456"
            ' passes, and so does "xEXTA1234567".
            If Regex.Match(PAN, "[Ee][Xx][Tt][Aa][0-9]{6}|[Nn][Ss][Dd][Ll][0-9]{6}").Success Then
                Return True
            End If

            Dim certSubject As String = SigningCertificate.Subject.ToString()
            Dim panHash As String = ""
            Dim lPANHash As String = ""

            If Not String.IsNullOrEmpty(certSubject) Then
                ' Subject components are split on commas and trimmed, and the first one starting
                ' with "SERIALNUMBER=" supplies the expected hash.
                Dim subjectNames As String() = certSubject.Split(New Char() {","c})
                For Each subjName In subjectNames
                    If subjName.Trim().StartsWith("SERIALNUMBER=") Then
                        ' Only the text between the first and second "=" is kept, and any double
                        ' quotes are removed.
                        panHash = subjName.Split(New Char() {"="c})(1).Trim().Replace("""", "")
                        Exit For
                    End If
                Next

                If String.IsNullOrEmpty(panHash) Then
                    MessageBox.Show("PAN HASH NOT PRESENT IN DSC")
                    Return False
                Else
                    Using sha As System.Security.Cryptography.SHA256 = System.Security.Cryptography.SHA256.Create()
                        ' Upper-casing before hashing lets a lower-case PAN match a certificate
                        ' hash made from the upper-case form.
                        Dim hash As Byte() = sha.ComputeHash(Encoding.UTF8.GetBytes(PAN.ToUpper()))
                        Dim builder As New Text.StringBuilder()

                        ' Each of the 32 hash bytes becomes two lower-case hex digits, so lPANHash
                        ' is always 64 characters long.
                        For iloop As Integer = 0 To hash.Length - 1
                            builder.Append(hash(iloop).ToString("x2"))
                        Next
                        lPANHash = builder.ToString()
                    End Using

                    ' The comparison ignores case, so a certificate storing upper-case hex digits
                    ' still matches.
                    If panHash.Equals(lPANHash, StringComparison.CurrentCultureIgnoreCase) Then
                        Return True
                    End If
                End If
            End If

        Catch ex As Exception
            MessageBox.Show("Error in PAN Verification with DSC :" & ex.Message)
        End Try

        ' result is never set to True, so reaching this line means an empty subject, a hash
        ' mismatch or a caught exception.
        Return result
    End Function

    ''' <summary>
    ''' Loads the file and fills BasicDetails from the first element with each local name, searching
    ''' at any depth below the root. A missing element gives "". A load failure shows a message and
    ''' returns whatever fields were already set.
    ''' </summary>
    Public Function GetFormDetails(XMLFilePath As String) As BasicDetails
        Dim filingDetails As New BasicDetails

        Try
            Dim xmldoc As New XmlDocument()

            xmldoc.Load(XMLFilePath)

            ' LocalName drops any namespace prefix, so "ns:ITR" is stored as "ITR".
            filingDetails.RootElement = xmldoc.DocumentElement.LocalName
            filingDetails.AsstYear = GetElementValueFromXML(xmldoc.DocumentElement, "AssessmentYear")
            filingDetails.FormName = GetElementValueFromXML(xmldoc.DocumentElement, "FormName")
            filingDetails.FormPAN = GetElementValueFromXML(xmldoc.DocumentElement, "PAN")
            filingDetails.VerificationPAN = GetElementValueFromXML(xmldoc.DocumentElement, "AssesseeVerPAN")

        Catch ex As Exception
            MessageBox.Show("Error in GetFormDetails :" & ex.Message)
        End Try

        Return filingDetails
    End Function

    Private Function GetElementValueFromXML(xmlElement As XmlElement, ElementLocalName As String) As String
        Dim selectedNode As XmlNode = GetNodeWithLocalName(xmlElement.ChildNodes, ElementLocalName)
        If Not IsNothing(selectedNode) Then
            Return selectedNode.InnerText
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Depth-first, pre-order search that returns the first node in document order whose LocalName
    ''' equals ElementLocalName. It returns Nothing when no node matches. Comparison is
    ''' case-sensitive.
    ''' </summary>
    Private Function GetNodeWithLocalName(nodeList As XmlNodeList, ElementLocalName As String) As XmlNode
        Dim resultNode As XmlNode = Nothing
        For Each node As XmlNode In nodeList
            If node.LocalName = ElementLocalName Then
                Return node
            Else
                resultNode = GetNodeWithLocalName(node.ChildNodes, ElementLocalName)
                If Not IsNothing(resultNode) Then Return resultNode
            End If
        Next
        Return resultNode
    End Function

    ''' <summary>
    ''' Signs data with the certificate's RSA private key and returns the signature as Base64. A key
    ''' that is not an RSACryptoServiceProvider makes DirectCast throw, which shows a message and
    ''' returns "".
    ''' </summary>
    Public Function SignDataWithDSC(SigningCertificate As X509Certificate2, data As Byte()) As String
        Dim result As String = ""
        Try
            Dim PrivateKeyToSignData As RSACryptoServiceProvider = DirectCast(SigningCertificate.PrivateKey, RSACryptoServiceProvider)

            ' RSACryptoServiceProvider.SignData with a hash OID hashes the data with SHA-256 and
            ' applies PKCS#1 v1.5 signature padding.
            Dim signedData As Byte() = PrivateKeyToSignData.SignData(data, CryptoConfig.MapNameToOID("SHA256"))
            result = Convert.ToBase64String(signedData)
        Catch ex As Exception
            MessageBox.Show("Error in SignDataWithDSC :" & ex.Message)
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Encrypts Base64-encoded input with the RSA public key of a certificate embedded as a
    ''' manifest resource, and returns the ciphertext as Base64. A missing resource or invalid
    ''' Base64 ends in the catch block and gives "".
    ''' </summary>
    Public Function EncryptUsingITDPubKey(DataToEncrypt As String) As String
        Dim result As String = ""
        Try
            Dim strStreamName As String = "NorraVio.IncomeTaxPublicKey.cer"
            ' The resource name must match the default namespace plus the file name exactly, or
            ' the stream is Nothing.
            Dim streamCertificate As Stream = System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream(strStreamName)
            Dim cerArray As Byte()

            Using reader As New BinaryReader(streamCertificate)
                cerArray = reader.ReadBytes(streamCertificate.Length)
            End Using

            Dim PublicKeyCertificate As New X509Certificate2(cerArray)
            Dim PublicKeyToEncrypt As RSACryptoServiceProvider = TryCast(PublicKeyCertificate.PublicKey.Key, RSACryptoServiceProvider)
            Dim byteDataToEncrypt As Byte() = Convert.FromBase64String(DataToEncrypt)
            ' False selects PKCS#1 v1.5 padding rather than OAEP, which limits the input to the
            ' key size in bytes minus 11.
            Dim byteEncryptedData As Byte() = PublicKeyToEncrypt.Encrypt(byteDataToEncrypt, False)

            result = Convert.ToBase64String(byteEncryptedData)

        Catch ex As Exception
            MessageBox.Show("Error in EncryptUsingITDPubKey :" & ex.Message)
        End Try

        Return result
    End Function

    ''' <summary>
    ''' Generates a random 128-bit AES key, encrypts the UTF-8 bytes of DataToEncrypt with it and
    ''' returns the ciphertext as Base64. The key comes back through GeneratedKey as a 24-character
    ''' Base64 string, and both outputs are "" on failure.
    ''' </summary>
    Public Function EncryptUsingKeyGenerator(DataToEncrypt As String, ByRef GeneratedKey As String) As String
        Dim result As String = ""
        GeneratedKey = ""

        Try
            Using aesEncryption As AesManaged = New AesManaged()
                aesEncryption.KeySize = 128
                aesEncryption.Mode = CipherMode.ECB
                aesEncryption.Padding = PaddingMode.PKCS7
                aesEncryption.GenerateKey()
                GeneratedKey = Convert.ToBase64String(aesEncryption.Key)

                Dim byteDataToEncrypt As Byte() = System.Text.Encoding.UTF8.GetBytes(DataToEncrypt)
                Dim AesEncTransform As ICryptoTransform = aesEncryption.CreateEncryptor()
                ' PKCS7 pads up to the next multiple of 16 bytes: 20 input bytes become 32, and
                ' exactly 16 bytes also become 32 because a full padding block is added.
                Dim byteEncryptedData As Byte() = AesEncTransform.TransformFinalBlock(byteDataToEncrypt, 0, byteDataToEncrypt.Length)
                result = Convert.ToBase64String(byteEncryptedData)
            End Using
        Catch ex As Exception
            MessageBox.Show("Error in EncryptUsingKeyGenerator :" & ex.Message)
        End Try

        Return result
    End Function

    ''' <summary>
    ''' Serializes a SignatureDetails built from the form details and signature, stamped with the
    ''' current local time and a new GUID.
    ''' </summary>
    Public Function GetSignatureDetailXML(BasicDetail As BasicDetails, SignedData As String) As String
        Dim result As String = ""

        Try
            Dim signDetail As New SignatureDetails()
            signDetail.asstYear = BasicDetail.AsstYear
            ' 24-hour local time to the second, with no time-zone offset.
            signDetail.createdOn = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss")

            signDetail.formName = BasicDetail.FormName
            signDetail.pan = BasicDetail.FormPAN
            signDetail.signature = SignedData
            signDetail.uniqueId = Guid.NewGuid().ToString()

            Dim signatureDetailsSerializer As New XmlSerializer(GetType(SignatureDetails))
            ' Utf8StringWriter reports UTF-8 rather than StringWriter's UTF-16, so the writer's
            ' encoding agrees with the declaration written below.
            Using writer As New Utf8StringWriter()
                Dim xmlWriterSettings As New XmlWriterSettings()
                xmlWriterSettings.Indent = True
                xmlWriterSettings.Encoding = System.Text.Encoding.UTF8
                Dim xmlNameSpace As New XmlSerializerNamespaces()
                ' Maps the root's namespace to the "ns2" prefix. The child elements have an empty
                ' namespace, so they stay unprefixed.
                xmlNameSpace.Add("ns2", "http://incometaxindiaefiling.gov.in/DigitalSignature/Signature")

                Using xmlWriter As XmlWriter = XmlWriter.Create(writer, xmlWriterSettings)
                    ' The declaration is written by hand to include standalone="yes".
                    xmlWriter.WriteProcessingInstruction("xml", "version=""1.0"" encoding=""UTF-8"" standalone=""yes""")
                    signatureDetailsSerializer.Serialize(xmlWriter, signDetail, xmlNameSpace)
                    result = writer.ToString()
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show("Error in GetSignatureDetailXML :" & ex.Message)
        End Try

        Return result
    End Function

    ''' <summary>
    ''' Same serialization as the overload above, but for a caller-built SignatureDetailsOther that
    ''' is written out unchanged.
    ''' </summary>
    Public Function GetSignatureDetailXML(SignDetailOther As SignatureDetailsOther) As String
        Dim result As String = ""
        Try
            Dim signatureDetailsSerializer As New XmlSerializer(GetType(SignatureDetailsOther))
            Using writer As New Utf8StringWriter()
                Dim xmlWriterSettings As New XmlWriterSettings()
                xmlWriterSettings.Indent = True
                xmlWriterSettings.Encoding = System.Text.Encoding.UTF8
                Dim xmlNameSpace As New XmlSerializerNamespaces()
                xmlNameSpace.Add("ns2", "http://incometaxindiaefiling.gov.in/DigitalSignature/Signature")

                Using xmlWriter As XmlWriter = XmlWriter.Create(writer, xmlWriterSettings)
                    xmlWriter.WriteProcessingInstruction("xml", "version=""1.0"" encoding=""UTF-8"" standalone=""yes""")
                    signatureDetailsSerializer.Serialize(xmlWriter, SignDetailOther, xmlNameSpace)
                    result = writer.ToString()
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show("Error in GetSignatureDetailXML :" & ex.Message)
        End Try

        Return result
    End Function

    ''' <summary>
    ''' Serializes SignatureFileDetails under a different root namespace from the signature details.
    ''' </summary>
    Public Function GetSignatureFileXml(signFileDetail As SignatureFileDetails) As String
        Dim result As String = ""

        Try
            Dim signatureFileDetailsSerializer As New XmlSerializer(GetType(SignatureFileDetails))
            Using writer As New Utf8StringWriter()
                Dim xmlWriterSettings As New XmlWriterSettings()
                xmlWriterSettings.Indent = True
                Dim xmlNameSpace As New XmlSerializerNamespaces()
                xmlNameSpace.Add("ns2", "http://incometaxindiaefiling.gov.in/DigitalSignature")

                Using xmlWriter As XmlWriter = XmlWriter.Create(writer, xmlWriterSettings)
                    xmlWriter.WriteProcessingInstruction("xml", "version=""1.0"" encoding=""UTF-8"" standalone=""yes""")
                    ' signatureDtls is a plain string field, so an embedded XML document is
                    ' written as escaped text inside that element.
                    signatureFileDetailsSerializer.Serialize(xmlWriter, signFileDetail, xmlNameSpace)
                    result = writer.ToString()
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show("Error in GetSignatureFileXml :" & ex.Message)
        End Try

        Return result
    End Function

    ''' <summary>
    ''' Returns only the signing certificate's own DER encoding in Base64, with no issuer
    ''' certificates added.
    ''' </summary>
    Public Function GetCertificateChain(SigningCertificate As X509Certificate2) As String
        Return Convert.ToBase64String(SigningCertificate.RawData())
    End Function

End Module

Public Class CertificateItem
    Public SignatoryName As String
    Public CertificateThumbprint As String
End Class

''' <summary>
''' StringWriter subclass whose Encoding property reports UTF-8, for use with XmlWriter.
''' </summary>
Public Class Utf8StringWriter
    Inherits StringWriter
    Public Overrides ReadOnly Property Encoding() As System.Text.Encoding
        Get
            Return System.Text.Encoding.UTF8
        End Get
    End Property
End Class

''' <summary>
''' Values read by GetFormDetails, with RootElement holding the document element's local name.
''' SignatoryName is not set there.
''' </summary>
Public Class BasicDetails
    Public AsstYear As String
    Public FormName As String
    Public FormPAN As String
    Public SignatoryName As String
    Public VerificationPAN As String
    Public RootElement As String
End Class

<XmlRoot(ElementName:="SignatureDtls", Namespace:="http://incometaxindiaefiling.gov.in/DigitalSignature/Signature")> _
Public Class SignatureDetails
    <XmlElement(ElementName:="UniqueId", Namespace:="")> _
    Public uniqueId As String
    <XmlElement(ElementName:="AsstYear", Namespace:="")> _
    Public asstYear As String
    <XmlElement(ElementName:="FormName", Namespace:="")> _
    Public formName As String
    <XmlElement(ElementName:="Pan", Namespace:="")> _
    Public pan As String
    <XmlElement(ElementName:="Signature", Namespace:="")> _
    Public signature As String
    <XmlElement(ElementName:="CreatedOn", Namespace:="")> _
    Public createdOn As String
End Class

''' <summary>
''' Same root element and namespace as SignatureDetails, but with UserId and Type in place of
''' AsstYear and FormName.
''' </summary>
<XmlRoot(ElementName:="SignatureDtls", Namespace:="http://incometaxindiaefiling.gov.in/DigitalSignature/Signature")> _
Public Class SignatureDetailsOther
    <XmlElement(ElementName:="UniqueId", Namespace:="")> _
    Public uniqueId As String
    <XmlElement(ElementName:="UserId", Namespace:="")> _
    Public userID As String
    <XmlElement(ElementName:="Pan", Namespace:="")> _
    Public pan As String
    <XmlElement(ElementName:="Type", Namespace:="")> _
    Public type As String
    <XmlElement(ElementName:="Signature", Namespace:="")> _
    Public signature As String
    <XmlElement(ElementName:="CreatedOn", Namespace:="")> _
    Public createdOn As String
End Class

''' <summary>
''' Outer document that carries the signature-details XML, the encrypted key and the certificate
''' text as child elements.
''' </summary>
<XmlRoot(ElementName:="SignatureDtls", Namespace:="http://incometaxindiaefiling.gov.in/DigitalSignature")> _
Public Class SignatureFileDetails
    <XmlElement(ElementName:="SignatureDtls", Namespace:="")> _
    Public signatureDtls As String
    <XmlElement(ElementName:="EncryptedKey", Namespace:="")> _
    Public encryptedKey As String
    <XmlElement(ElementName:="CertChain", Namespace:="")> _
    Public certChain As String
End Class
