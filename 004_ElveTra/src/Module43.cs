/*
 * Prepares digitally signed return submissions. It checks that a signing certificate belongs to a
 * PAN and reads identifying fields out of a return XML. It signs bytes with the certificate's RSA
 * private key, encrypts text under a fresh AES key and encrypts data with the public key of an
 * embedded certificate. It then serializes these pieces into signature XML documents.
 * GetFormDetails fills a BasicDetails, which GetSignatureDetailXML turns into a SignatureDtls
 * document together with a signature string such as SignDataWithDSC returns. No state is kept
 * between calls, and every public method except GetCertificateChain catches its own exceptions,
 * shows a message box and returns false, an empty string or a partly filled object.
 */
using System;
using System.IO;
using System.Xml;
using System.Text;
using System.Reflection;
using System.Windows.Forms;
using System.Text.RegularExpressions;
using System.Security.Cryptography;
using System.Security.Cryptography.X509Certificates;
using System.Xml.Serialization;
using ElveTra;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra;

internal static class SDU
{
    // ---------------------------------------------------------------------
    // Is PAN on DSC Verified with PAN chosen
    // ---------------------------------------------------------------------
    public static bool IsPANVerifiedWithDSC(X509Certificate2 SigningCertificate, string PAN)
    {
        // Returned only when control falls past every branch: an empty subject, no SERIALNUMBER
        // entry, a hash mismatch or a caught exception.
        bool PANVerified = false;
        try
        {
            if (string.IsNullOrEmpty(PAN)) // Not passed as a parameter
            {
                return false;
            }
            else if (Regex.Match(PAN, "[Ee][Xx][Tt][Aa][0-9]{6}|[Nn][Ss][Dd][Ll][0-9]{6}").Success) // For FPI and NSE Assesses
            {
                // A PAN matching the pattern (EXTA or NSDL in any case, then six digits) skips the
                // certificate check entirely; the pattern is not anchored, so the match can sit
                // anywhere in the string.
                return true;
            }
            // Subject would be of the format 'SERIALNUMBER="<hash>",C=IN,O=...,CN=...'
            // SERIALNUMBER is the SHA256 hash of the PAN
            string Subject = SigningCertificate.Subject.ToString();
            string PANHashInDSC = "";
            string CompHash = "";
            if (!string.IsNullOrEmpty(Subject))
            {
                // The subject is split on every comma, and only the first component that starts
                // with SERIALNUMBER= after trimming is used; its value is the segment after the
                // first '=' with double quotes removed.
                var SplitSubject = Subject.Split(',');
                foreach (var item in SplitSubject)
                {
                    if (item.Trim().StartsWith("SERIALNUMBER="))
                    {
                        PANHashInDSC = item.Split('=')[1].Trim().Replace(@"""", "");
                        break;
                    }
                }
                if (string.IsNullOrEmpty(PANHashInDSC))
                {
                    // A certificate without that entry only produces this message, and the method
                    // goes on to return false.
                    MessageBox.Show("PAN HASH NOT PRESENT IN DSC");
                }
                else
                {
                    // Convert to SHA256 hash of PAN
                    using (var hashObj = SHA256.Create())
                    {
                        // The PAN is upper-cased before hashing, so "abcde1234f" and "ABCDE1234F"
                        // give the same digest; SHA-256 always yields 32 bytes.
                        var ByteArray = hashObj.ComputeHash(Encoding.UTF8.GetBytes(PAN.ToUpper()));
                        var sb = new StringBuilder();
                        // sbLength is the last index, 31, so the inclusive loop appends 32
                        // two-digit lower-case hex values for 64 characters; a byte of 10 becomes
                        // "0a".
                        int sbLength = ByteArray.Length - 1;
                        for (int i = 0, loopTo = sbLength; i <= loopTo; i++)
                            sb.Append(ByteArray[i].ToString("x2"));
                        CompHash = sb.ToString();
                    }
                    // Case is ignored, so a serial number stored as upper-case hex still matches
                    // the lower-case string built above.
                    if (PANHashInDSC.Equals(CompHash, StringComparison.CurrentCultureIgnoreCase))
                    {
                        return true;
                    }
                }
            }
        }
        catch (Exception ex)
        {
            MessageBox.Show("Error in PAN Verification with DSC :" + ex.Message);
        }
        return PANVerified;
    }

    /// <summary>
    /// Loads the return XML and copies four values into a new BasicDetails, each from the first
    /// element anywhere under the root whose local name matches, so namespace prefixes do not
    /// matter. A missing element gives an empty string. If loading or reading throws, the message
    /// is shown and the object comes back with the fields set so far; the rest stay null.
    /// SignatoryName is never set here.
    /// </summary>
    public static BasicDetails GetFormDetails(string XMLFilePath)
    {
        BasicDetails GetFormDetailsRet = default;
        BasicDetails formDetails = new BasicDetails();

        try
        {
            var xmldocSelect = new XmlDocument();
            // With no resolver, external DTDs and entities referenced by the file are not fetched
            // while loading.
            xmldocSelect.XmlResolver = null;
            xmldocSelect.Load(XMLFilePath);
            formDetails.RootElement = xmldocSelect.DocumentElement.LocalName;
            formDetails.AsstYear = GetElementValueFromXML(xmldocSelect.DocumentElement, "AssessmentYear");
            formDetails.FormName = GetElementValueFromXML(xmldocSelect.DocumentElement, "FormName");
            formDetails.FormPAN = GetElementValueFromXML(xmldocSelect.DocumentElement, "PAN");
            formDetails.VerificationPAN = GetElementValueFromXML(xmldocSelect.DocumentElement, "AssesseeVerPAN"); // Should be there for ITR-4S and 3 but not 4 & 5 
        }
        catch (Exception ex)
        {
            MessageBox.Show("Error in GetFormDetails :" + ex.Message);
        }
        GetFormDetailsRet = formDetails;
        return GetFormDetailsRet;
    }

    /// <summary>
    /// Returns the InnerText of the first match, which joins all descendant text, or an empty
    /// string when nothing matches, so callers never receive null.
    /// </summary>
    private static string GetElementValueFromXML(XmlElement xmlElement, string ElementLocalName)
    {
        string GetElementValueFromXMLRet = default;
        var ElementWithLocalName = GetNodeWithLocalName(xmlElement.ChildNodes, ElementLocalName);
        if (!Information.IsNothing(ElementWithLocalName))
        {
            GetElementValueFromXMLRet = ElementWithLocalName.InnerText;
        }
        else
        {
            GetElementValueFromXMLRet = "";
        }

        return GetElementValueFromXMLRet;
    }

    /// <summary>
    /// Recursive depth-first search in document order: a node is tested before its children, and
    /// its children before its later siblings, so the earliest match wins. The comparison is binary
    /// and case-sensitive on LocalName. Returns null when no node in the subtree matches.
    /// </summary>
    private static XmlNode GetNodeWithLocalName(XmlNodeList nodeList, string ElementLocalName)
    {
        XmlNode requiredElement = null;
        foreach (XmlNode xn in nodeList)
        {
            if (Operators.CompareString(xn.LocalName, ElementLocalName, false) == 0)
            {
                return xn;
            }
            else
            {
                requiredElement = GetNodeWithLocalName(xn.ChildNodes, ElementLocalName);
                if (!Information.IsNothing(requiredElement))
                {
                    return requiredElement;
                }
            }
        }
        return requiredElement;
    }

    /// <summary>
    /// Signs the bytes with the certificate's private key, cast to RSACryptoServiceProvider, using
    /// SHA-256 with PKCS#1 v1.5 padding, and returns the signature as Base64. If the key is absent
    /// or of another type, or signing fails, a message is shown and an empty string is returned.
    /// </summary>
    public static string SignDataWithDSC(X509Certificate2 SigningCertificate, byte[] data)
    {
        string SignDataWithDSCRet = default;
        string SignedData = "";
        try
        {
            SignedData = Convert.ToBase64String(((RSACryptoServiceProvider)SigningCertificate.PrivateKey).SignData(data, CryptoConfig.MapNameToOID("SHA256")));
        }
        catch (Exception ex)
        {
            MessageBox.Show("Error in SignDataWithDSC :" + ex.Message);
        }
        SignDataWithDSCRet = SignedData;
        return SignDataWithDSCRet;
    }

    /// <summary>
    /// Takes Base64 input, decodes it, encrypts the bytes with the RSA public key of a certificate
    /// embedded in the executing assembly, and returns the ciphertext as Base64. The false argument
    /// selects PKCS#1 v1.5 padding rather than OAEP. The Base64 key that EncryptUsingKeyGenerator
    /// hands back has the form this method takes. Any failure, including a missing resource stream,
    /// shows a message and returns an empty string.
    /// </summary>
    public static string EncryptUsingITDPubKey(string DataToEncrypt)
    {
        string EncryptUsingITDPubKeyRet = default;
        string EncryptedSessionKey = "";
        try
        {
            string pubKeyCertEmbeddedResourceName = "NorraVio.IncomeTaxPublicKey.cer";

            Stream certificateStream = Assembly.GetExecutingAssembly().GetManifestResourceStream(pubKeyCertEmbeddedResourceName);

            // Convert to X509Certificate   
            byte[] certificateContents;
            using (var br = new BinaryReader(certificateStream))
            {
                // The whole resource is read in one call, so its length must fit in an int.
                certificateContents = br.ReadBytes((int)certificateStream.Length);
            }

            var importCer = new X509Certificate2(certificateContents);
            // The as cast gives null for a key that is not an RSACryptoServiceProvider; the call
            // to Encrypt then throws, and the catch below handles it.
            var PubKey = importCer.PublicKey.Key as RSACryptoServiceProvider;

            // Encrypt using ITD Public Key

            var dataToBeEncrypted = Convert.FromBase64String(DataToEncrypt);
            EncryptedSessionKey = Convert.ToBase64String(PubKey.Encrypt(dataToBeEncrypted, false));
        }
        catch (Exception ex)
        {
            MessageBox.Show("Error in EncryptUsingITDPubKey :" + ex.Message);
        }
        EncryptUsingITDPubKeyRet = EncryptedSessionKey;
        return EncryptUsingITDPubKeyRet;
    }

    /// <summary>
    /// Encrypts the UTF-8 bytes of the text with a new random 128-bit AES key in ECB mode with
    /// PKCS7 padding and returns the ciphertext as Base64. The key comes back through GeneratedKey
    /// as Base64: 16 bytes, 24 characters. ECB uses no IV, so the key alone decrypts. Padding
    /// always adds 1 to 16 bytes, so 20 input bytes give 32 and exactly 16 also give 32. If
    /// encryption throws after the key is made, GeneratedKey keeps the key while the result is
    /// empty.
    /// </summary>
    public static string EncryptUsingKeyGenerator(string DataToEncrypt, out string GeneratedKey)
    {
        string EncryptUsingKeyGeneratorRet = default;
        string EncryptedSessionKey = "";
        GeneratedKey = "";
        try
        {
            using (var pubKeyRManaged = new AesManaged())
            {
                {
                    var withBlock = pubKeyRManaged;
                    withBlock.KeySize = 128;
                    withBlock.Mode = CipherMode.ECB;
                    withBlock.Padding = PaddingMode.PKCS7;
                    withBlock.GenerateKey();
                    GeneratedKey = Convert.ToBase64String(withBlock.Key);
                    byte[] bDataToEncrypt = Encoding.UTF8.GetBytes(DataToEncrypt);
                    EncryptedSessionKey = Convert.ToBase64String(withBlock.CreateEncryptor().TransformFinalBlock(bDataToEncrypt, 0, bDataToEncrypt.Length));
                }
            }
        }
        catch (Exception ex)
        {
            MessageBox.Show("Error in EncryptUsingKeyGenerator :" + ex.Message);
        }
        EncryptUsingKeyGeneratorRet = EncryptedSessionKey;
        return EncryptUsingKeyGeneratorRet;
    }

    /// <summary>
    /// Builds the SignatureDtls document for a return. AY, form name and PAN come from BasicDetail,
    /// and the signature string is stored as given. CreatedOn is local time formatted as yyyy-MM-dd
    /// HH:mm:ss, and UniqueId is a new GUID, so two calls with identical input never give the same
    /// XML. Failures show a message and return an empty string.
    /// </summary>
    public static string GetSignatureDetailXML(BasicDetails BasicDetail, string SignedData)
    {
        string GetSignatureDetailXMLRet = default;
        string SignatureDetailXML = "";
        try
        {
            var SignDetail = new SignatureDetails();
            SignDetail.asstYear = BasicDetail.AsstYear;
            SignDetail.createdOn = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss");
            SignDetail.formName = BasicDetail.FormName;
            SignDetail.pan = BasicDetail.FormPAN;
            SignDetail.signature = SignedData;
            SignDetail.uniqueId = Guid.NewGuid().ToString();
            var serializer = new XmlSerializer(typeof(SignatureDetails));
            {
                // A plain StringWriter reports UTF-16, which the XML writer would then declare;
                // this writer reports UTF-8 instead.
                using (var sw = new Utf8StringWriter())
                {
                    var setting = new XmlWriterSettings();
                    {
                        var withBlock = setting;
                        withBlock.Indent = true;
                        withBlock.Encoding = Encoding.UTF8;
                    }
                    var ns = new XmlSerializerNamespaces();
                    // The root's namespace is bound to the prefix ns2; the child fields are
                    // declared with an empty namespace, so they are written without a prefix and
                    // unqualified.
                    ns.Add("ns2", "http://incometaxindiaefiling.gov.in/DigitalSignature/Signature");
                    using (XmlWriter writer = XmlWriter.Create(sw, setting))
                    {
                        // The declaration is written by hand so that it carries standalone="yes";
                        // it has to precede Serialize, which writes the root element.
                        writer.WriteProcessingInstruction("xml", @"version=""1.0"" encoding=""UTF-8"" standalone=""yes""");
                        serializer.Serialize(writer, SignDetail, ns);
                        SignatureDetailXML = sw.ToString();
                    }
                }
            }
        }
        catch (Exception ex)
        {
            MessageBox.Show("Error in GetSignatureDetailXML :" + ex.Message);
        }
        GetSignatureDetailXMLRet = SignatureDetailXML;
        return GetSignatureDetailXMLRet;
    }

    /// <summary>
    /// Serializes the same way as the overload above, but for a SignatureDetailsOther the caller
    /// has already filled; no GUID or timestamp is generated here.
    /// </summary>
    public static string GetSignatureDetailXML(SignatureDetailsOther SignDetailOther)
    {
        string GetSignatureDetailXMLRet = default;
        string SignatureDetailXML = "";
        try
        {
            var serializer = new XmlSerializer(typeof(SignatureDetailsOther));
            {
                using (var sw = new Utf8StringWriter())
                {
                    var setting = new XmlWriterSettings();
                    {
                        var withBlock = setting;
                        withBlock.Indent = true;
                        withBlock.Encoding = Encoding.UTF8;
                    }
                    var ns = new XmlSerializerNamespaces();
                    ns.Add("ns2", "http://incometaxindiaefiling.gov.in/DigitalSignature/Signature");
                    using (XmlWriter writer = XmlWriter.Create(sw, setting))
                    {
                        writer.WriteProcessingInstruction("xml", @"version=""1.0"" encoding=""UTF-8"" standalone=""yes""");
                        serializer.Serialize(writer, SignDetailOther, ns);
                        SignatureDetailXML = sw.ToString();
                    }
                }
            }
        }
        catch (Exception ex)
        {
            MessageBox.Show("Error in GetSignatureDetailXML :" + ex.Message);
        }
        GetSignatureDetailXMLRet = SignatureDetailXML;
        return GetSignatureDetailXMLRet;
    }

    /// <summary>
    /// Serializes the outer file document that holds the signature details, encrypted key and
    /// certificate text. Its root namespace differs from the one used by the two SignatureDtls
    /// writers above, though it is also bound to ns2. Encoding is not set in these settings; the
    /// UTF-8 writer still supplies it.
    /// </summary>
    public static string GetSignatureFileXml(SignatureFileDetails signFileDetail)
    {
        string GetSignatureFileXmlRet = default;
        string SignatureFileXml = "";
        try
        {
            var serializer = new XmlSerializer(typeof(SignatureFileDetails));
            {
                using (var sw = new Utf8StringWriter())
                {
                    var setting = new XmlWriterSettings();
                    {
                        var withBlock = setting;
                        withBlock.Indent = true;
                    }
                    var ns = new XmlSerializerNamespaces();
                    ns.Add("ns2", "http://incometaxindiaefiling.gov.in/DigitalSignature");
                    using (XmlWriter writer = XmlWriter.Create(sw, setting))
                    {
                        writer.WriteProcessingInstruction("xml", @"version=""1.0"" encoding=""UTF-8"" standalone=""yes""");
                        serializer.Serialize(writer, signFileDetail, ns);
                        SignatureFileXml = sw.ToString();
                    }
                }
            }
        }
        catch (Exception ex)
        {
            MessageBox.Show("Error in GetSignatureFileXml :" + ex.Message);
        }
        GetSignatureFileXmlRet = SignatureFileXml;
        return GetSignatureFileXmlRet;
    }

    /// <summary>
    /// Returns only the signing certificate's own DER bytes in Base64, with no issuer certificates.
    /// Unlike the other methods it has no catch, so a null certificate throws to the caller.
    /// </summary>
    public static string GetCertificateChain(X509Certificate2 SigningCertificate)
    {
        return Convert.ToBase64String(SigningCertificate.RawData);
    }
}

/// <summary>
/// Both fields are plain public strings, and the parameterless constructor leaves them null.
/// </summary>
public class CertificateItem
{
    // A class to load X509 Certificates in a Combobox
    public string SignatoryName;
    public string CertificateThumbprint;

    public CertificateItem()
    {
    }
}

/// <summary>
/// Overriding Encoding is what makes an XmlWriter over this string writer declare and report UTF-8.
/// </summary>
public class Utf8StringWriter : StringWriter
{
    public override Encoding Encoding
    {
        get
        {
            return Encoding.UTF8;
        }
    }
}

/// <summary>
/// RootElement holds the document element's local name without any prefix; the other fields that
/// GetFormDetails fills are empty strings when their element is absent.
/// </summary>
public class BasicDetails
{
    // Basic details for ITR Forms needed to be read from ITR XML
    public string AsstYear;
    public string FormName;
    public string FormPAN;
    public string SignatoryName;
    public string VerificationPAN;
    public string RootElement;
}

// Classes for Signature of the forms
[XmlRoot(ElementName = "SignatureDtls", Namespace = "http://incometaxindiaefiling.gov.in/DigitalSignature/Signature")]
public class SignatureDetails
{
    /// <summary>
    /// Each child element has an empty namespace, so only the SignatureDtls root is
    /// namespace-qualified.
    /// </summary>
    [XmlElement(ElementName = "UniqueId", Namespace = "")]
    public string uniqueId;
    [XmlElement(ElementName = "AsstYear", Namespace = "")]
    public string asstYear;
    [XmlElement(ElementName = "FormName", Namespace = "")]
    public string formName;
    [XmlElement(ElementName = "Pan", Namespace = "")]
    public string pan;
    [XmlElement(ElementName = "Signature", Namespace = "")]
    public string signature;
    [XmlElement(ElementName = "CreatedOn", Namespace = "")]
    public string createdOn;

}
// Class for B2B and B2C signature content

[XmlRoot(ElementName = "SignatureDtls", Namespace = "http://incometaxindiaefiling.gov.in/DigitalSignature/Signature")]
public class SignatureDetailsOther
{
    /// <summary>
    /// Same layout as SignatureDetails, except that UserId and Type take the place of AsstYear and
    /// FormName.
    /// </summary>
    [XmlElement(ElementName = "UniqueId", Namespace = "")]
    public string uniqueId;
    [XmlElement(ElementName = "UserId", Namespace = "")]
    public string userID;
    [XmlElement(ElementName = "Pan", Namespace = "")]
    public string pan;
    [XmlElement(ElementName = "Type", Namespace = "")]
    public string type; // B2B or B2C
    [XmlElement(ElementName = "Signature", Namespace = "")]
    public string signature;
    [XmlElement(ElementName = "CreatedOn", Namespace = "")]
    public string createdOn;
}

// Class for Signature File XML
[XmlRoot(ElementName = "SignatureDtls", Namespace = "http://incometaxindiaefiling.gov.in/DigitalSignature")]
public class SignatureFileDetails
{
    /// <summary>
    /// Although this child element is also named SignatureDtls, it holds a plain string, so any
    /// markup stored in it is escaped as text rather than nested.
    /// </summary>
    [XmlElement(ElementName = "SignatureDtls", Namespace = "")]
    public string signatureDtls;
    [XmlElement(ElementName = "EncryptedKey", Namespace = "")]
    public string encryptedKey;
    [XmlElement(ElementName = "CertChain", Namespace = "")]
    public string certChain;
}
