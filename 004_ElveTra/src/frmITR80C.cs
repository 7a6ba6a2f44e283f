/*
 * Builds signature files for a digital-signature-certificate holder in three modes, chosen by
 * radio button: sign an ITR XML file, sign a zip file, or sign a generated registration record.
 * Picking a name in the combo box sets SignatoryCertificate, which every mode needs. Choosing an
 * XML file sets ItrFormDetail, which the XML mode also needs. Button1_Click sends the work to one
 * of three methods. Each one signs with the certificate, wraps the result through the SDU
 * encryption chain and writes one .signature file. GetCertificateList is not used inside this
 * class; it is a public query over the same certificate store.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Collections.Generic;
using System.Data;
using System.IO;
using System.Runtime.CompilerServices;
using System.Security.Cryptography;
using System.Security.Cryptography.X509Certificates;
using System.Text;
using System.Windows.Forms;

using ElveTra;

namespace ElveTra
{
    public partial class frmITR80C
    {

        /// <summary>
        /// Parsed header of the chosen ITR XML. It is set only by the XML radio handler or by the
        /// XML browse button, and SignITRXmlFile rejects the request while it is null.
        /// </summary>
        private BasicDetails ItrFormDetail;
        /// <summary>
        /// Rebuilt from the text boxes on each zip signing and used only inside that call.
        /// </summary>
        private BasicDetails ZipFileDetail;
        /// <summary>
        /// Set only by the combo-box handler and reset to null on every real selection, so a failed
        /// lookup leaves the signing methods with nothing to use.
        /// </summary>
        private X509Certificate2 SignatoryCertificate;

        public frmITR80C()
        {
            // Load is subscribed before InitializeComponent, so the load handler runs after the
            // controls exist.
            Load += frm888_Load;
            InitializeComponent();
        }

        private void frm888_Load(object sender, EventArgs e)
        {
            // A property cannot be passed by ref, so the panel goes through a local and is cast
            // back and stored after the helper returns.
            Control argobjMain = Panel1;
            TPITRMod1.TextBackColor(ref argobjMain);
            Panel1 = (Panel)argobjMain;
            LoadSignatoryName();
            // The handler is attached only after the combo is bound, so the index changes raised
            // while the data source is set and reset to -1 do not trigger a certificate lookup.
            cboSignatoryName.SelectedIndexChanged += new System.EventHandler(cboSignatoryName_SelectedIndexChanged);
        }

        /// <summary>
        /// Also runs inside InitializeComponent, where this button is set checked, so the form
        /// opens in the XML layout with the path already filled in.
        /// </summary>
        private void radUploadXML_CheckedChanged(object sender, EventArgs e)
        {
            if (radUploadXML.Checked)
            {
                grpRegister.Visible = false;
                grpUploadZip.Visible = false;
                grpUploadXML.Visible = true;
                grpUploadXML.Location = new System.Drawing.Point(12, 41);
                grpUploadXML.Size = new System.Drawing.Size(703, 59);
                grpSignatory.Location = new System.Drawing.Point(15, 108);
                grpSignatory.Size = new System.Drawing.Size(700, 58);
                txtXmlPath.Text = TPITRMod1.strITRFile;
                // `null ?? ""` is just "", so this tests that the shared path is non-empty. It
                // must end with lowercase ".xml" before it is parsed.
                if ((TPITRMod1.strITRFile ?? "") != (null ?? "") && TPITRMod1.strITRFile.EndsWith(".xml"))
                {
                    ItrFormDetail = SDU.GetFormDetails(TPITRMod1.strITRFile);
                }
            }
        }

        /// <summary>
        /// Shows only the register fields above the signatory group. Nothing is parsed here; the
        /// values are read from the text boxes when the button is clicked.
        /// </summary>
        private void radRegister_CheckedChanged(object sender, EventArgs e)
        {
            if (radRegister.Checked)
            {
                grpUploadXML.Visible = false;
                grpUploadZip.Visible = false;
                grpRegister.Visible = true;
                grpRegister.Location = new System.Drawing.Point(12, 41);
                grpRegister.Size = new System.Drawing.Size(703, 59);
                grpSignatory.Location = new System.Drawing.Point(15, 108);
                grpSignatory.Size = new System.Drawing.Size(700, 58);
            }
        }

        /// <summary>
        /// This handler does not test Checked, so it runs whenever the zip option changes. It shows
        /// the register group under the zip group because SignZipFile reads the user ID and the DSC
        /// PAN from those text boxes.
        /// </summary>
        private void radUploadZip_CheckedChanged(object sender, EventArgs e)
        {
            grpUploadXML.Visible = false;
            grpRegister.Visible = true;
            grpUploadZip.Visible = true;
            grpUploadZip.Location = new System.Drawing.Point(12, 41);
            grpUploadZip.Size = new System.Drawing.Size(703, 59);
            grpRegister.Location = new System.Drawing.Point(6, 108);
            grpRegister.Size = new System.Drawing.Size(707, 59);
            grpSignatory.Location = new System.Drawing.Point(6, 173);
            grpSignatory.Size = new System.Drawing.Size(702, 59);
        }

        private void btnBrowseXML_Click(object sender, EventArgs e)
        {
            var openFileDialog = new OpenFileDialog();
            openFileDialog.Filter = "ITR XML File(*.xml) | *.xml";
            openFileDialog.Title = "Select ITR XML File";
            // Any result other than Cancel is taken as a pick. The path box is read-only, so a
            // dialog is the only way to change the path. Parsing here keeps ItrFormDetail in step
            // with the path shown.
            if (openFileDialog.ShowDialog() != DialogResult.Cancel)
            {
                txtXmlPath.Text = openFileDialog.FileName;
                ItrFormDetail = SDU.GetFormDetails(openFileDialog.FileName);
            }
        }

        /// <summary>
        /// Only records the path; the zip file is not opened until signing.
        /// </summary>
        private void btnBrowseZip_Click(object sender, EventArgs e)
        {
            var openFileDialog = new OpenFileDialog();
            openFileDialog.Filter = "Form Zip File(*.zip) | *.zip";
            openFileDialog.Title = "Select Form Zip File";
            if (openFileDialog.ShowDialog() != DialogResult.Cancel)
            {
                txtZipPath.Text = openFileDialog.FileName;
            }
        }

        /// <summary>
        /// Fills the combo with certificates from the current user's store that have the
        /// digital-signature key usage, pass validation (the `true` argument) and have a private
        /// key.
        /// </summary>
        private void LoadSignatoryName()
        {
            try
            {
                cboSignatoryName.Items.Clear();
                var store = new X509Store(StoreLocation.CurrentUser);
                store.Open(OpenFlags.OpenExistingOnly);
                var filterCertificates = store.Certificates.Find(X509FindType.FindByKeyUsage, X509KeyUsageFlags.DigitalSignature, true);
                var cerList = new List<CertificateItem>();
                var dTable = new DataTable();
                dTable.Columns.Add("SignatoryName", typeof(string));
                dTable.Columns.Add("CertificateThumbprint", typeof(string));
                for (int i = 0, loopTo = filterCertificates.Count - 1; i <= loopTo; i++)
                {
                    if (filterCertificates[i].HasPrivateKey)
                    {
                        try
                        {
                            // Reading PrivateKey inside the try means a certificate whose key
                            // cannot be reached throws, and the empty catch skips it, so it never
                            // appears in the list.
                            var pk = filterCertificates[i].PrivateKey;
                            // The display text is the simple subject name. The value is the
                            // lowercase thumbprint, which the selection handler later looks up in
                            // the store.
                            dTable.Rows.Add(filterCertificates[i].GetNameInfo(X509NameType.SimpleName, false).ToString(), filterCertificates[i].Thumbprint.ToString().ToLower());
                        }
                        catch (Exception ex) { }
                    }
                }

                cboSignatoryName.DataSource = dTable;
                cboSignatoryName.DisplayMember = "SignatoryName";
                cboSignatoryName.ValueMember = "CertificateThumbprint";
                // Clears the default selection, so no certificate is chosen until the user picks
                // one.
                cboSignatoryName.SelectedIndex = -1;
            }
            catch (Exception ex)
            {
                MessageBox.Show("Error at LoadSignatoryName :" + ex.Message);
            }
        }

        /// <summary>
        /// Exactly one radio button is checked at a time, so exactly one mode runs. The zip and
        /// register modes share the same user ID and PAN boxes.
        /// </summary>
        private void Button1_Click(object sender, EventArgs e)
        {
            if (radUploadXML.Checked)
            {
                SignITRXmlFile(txtXmlPath.Text);
            }
            else if (radRegister.Checked)
            {
                GenerateUniqueSignatureFile(txtUserId.Text, txtDscPAN.Text);
            }
            else if (radUploadZip.Checked)
            {
                SignZipFile(txtUserId.Text, txtDscPAN.Text, txtZipPath.Text);
            }
        }

        /// <summary>
        /// Checks run in order and each one stops with a message: a path is given, the file exists,
        /// the header was parsed, the root element is "ITR", a certificate is chosen, and the
        /// verification PAN matches the certificate.
        /// </summary>
        private void SignITRXmlFile(string XMLFilePath)
        {
            try
            {
                if (string.IsNullOrEmpty(XMLFilePath))
                {
                    MessageBox.Show("ITR XML File Path not provided");
                    return;
                }
                else if (!File.Exists(XMLFilePath))
                {
                    MessageBox.Show("ITR XML File Not Exist on given path.");
                    return;
                }
                else if (ItrFormDetail == null)
                {
                    MessageBox.Show("ITR Form Details Not Verified make sure you have selected xml file");
                    return;
                }
                else if ((ItrFormDetail.RootElement ?? "") != "ITR")
                {
                    MessageBox.Show("XML File selected is not of Income Tax Return");
                    return;
                }
                else if (SignatoryCertificate == null)
                {
                    MessageBox.Show("Signatory Certificate Not Selected or Not Found");
                    return;
                }
                else if (!SDU.IsPANVerifiedWithDSC(SignatoryCertificate, ItrFormDetail.VerificationPAN))
                {
                    MessageBox.Show("PAN in ITR given in Verification and PAN in DSC Not Matched.");
                    return;
                }

                // The steps after this line are the same in all three modes. The raw file bytes
                // are signed and placed in a detail XML. That XML is encrypted with a freshly
                // generated key, returned through tempKey. That key is then encrypted with the ITD
                // public key and stored beside the certificate chain.
                string toBeSignedData = SDU.SignDataWithDSC(SignatoryCertificate, File.ReadAllBytes(XMLFilePath));
                string unsignedSignatureDetail = SDU.GetSignatureDetailXML(ItrFormDetail, toBeSignedData);
                var signatureObj = new SignatureFileDetails();
                string tempKey = "";
                signatureObj.signatureDtls = SDU.EncryptUsingKeyGenerator(unsignedSignatureDetail, out tempKey);
                signatureObj.certChain = SDU.GetCertificateChain(SignatoryCertificate);
                signatureObj.encryptedKey = SDU.EncryptUsingITDPubKey(tempKey);
                string signatureFileXml = SDU.GetSignatureFileXml(signatureObj);
                // The output sits beside the input with its extension replaced, for example
                // C:\r\a.xml becomes C:\r\a.signature. File.WriteAllText overwrites any file
                // already at that path.
                string ExportPath = Path.ChangeExtension(XMLFilePath, ".signature");
                File.WriteAllText(ExportPath, signatureFileXml);
                MessageBox.Show("Signature File generated at " + ExportPath);
            }
            catch (Exception ex)
            {
                MessageBox.Show("Error at SignITRXmlFile :" + ex.Message);
            }
        }

        /// <summary>
        /// Unlike the XML mode, this mode checks neither the user ID nor the PAN for emptiness
        /// before the PAN is compared with the certificate.
        /// </summary>
        private void SignZipFile(string EFilingUserId, string DSCPan, string ZipFilePath)
        {
            try
            {
                if (string.IsNullOrEmpty(ZipFilePath))
                {
                    MessageBox.Show("Zip File Path not provided");
                    return;
                }
                else if (!File.Exists(ZipFilePath))
                {
                    MessageBox.Show("Zip File Not Exist on given path.");
                    return;
                }
                else if (SignatoryCertificate == null)
                {
                    MessageBox.Show("Signatory Certificate Not Selected or Not Found");
                    return;
                }

                // A zip has no parsed header, so the detail is built by hand. The user ID goes in
                // FormPAN, the typed DSC PAN is what gets verified, and the fixed values "-" and
                // "zip" fill the year and form name.
                ZipFileDetail = new BasicDetails();
                ZipFileDetail.AsstYear = "-";
                ZipFileDetail.FormName = "zip";
                ZipFileDetail.FormPAN = EFilingUserId;
                ZipFileDetail.RootElement = "";
                ZipFileDetail.SignatoryName = cboSignatoryName.Text;
                ZipFileDetail.VerificationPAN = DSCPan;
                if (!SDU.IsPANVerifiedWithDSC(SignatoryCertificate, ZipFileDetail.VerificationPAN))
                {
                    MessageBox.Show("PAN of DSC Register in E-Filing given and PAN in DSC not matched.");
                    return;
                }

                string toBeSignedData = SDU.SignDataWithDSC(SignatoryCertificate, File.ReadAllBytes(ZipFilePath));
                string unsignedSignatureDetail = SDU.GetSignatureDetailXML(ZipFileDetail, toBeSignedData);
                var signatureObj = new SignatureFileDetails();
                string tempKey = "";
                signatureObj.signatureDtls = SDU.EncryptUsingKeyGenerator(unsignedSignatureDetail, out tempKey);
                signatureObj.certChain = SDU.GetCertificateChain(SignatoryCertificate);
                signatureObj.encryptedKey = SDU.EncryptUsingITDPubKey(tempKey);
                string signatureFileXml = SDU.GetSignatureFileXml(signatureObj);
                // Same naming as the XML mode: b.zip becomes b.signature in the same folder.
                string ExportPath = Path.ChangeExtension(ZipFilePath, ".signature");
                File.WriteAllText(ExportPath, signatureFileXml);
                MessageBox.Show("Signature File generated at " + ExportPath);
            }

            catch (Exception ex)
            {
                MessageBox.Show("Error at SignZipFile :" + ex.Message);
            }
        }

        /// <summary>
        /// Signs a generated record instead of a file. The record carries a new GUID, so each run
        /// gives a different signature even for the same inputs.
        /// </summary>
        private void GenerateUniqueSignatureFile(string EFilingUserId, string DSCPan)
        {
            try
            {
                if (string.IsNullOrEmpty(EFilingUserId))
                {
                    MessageBox.Show("E-Filing User ID not provided.");
                    return;
                }
                else if (string.IsNullOrEmpty(DSCPan))
                {
                    MessageBox.Show("PAN of DSC Register in E-Filing not provided.");
                    return;
                }
                else if (SignatoryCertificate == null)
                {
                    MessageBox.Show("Signatory Certificate Not Selected or Not Found");
                    return;
                }
                else if (!SDU.IsPANVerifiedWithDSC(SignatoryCertificate, DSCPan))
                {
                    MessageBox.Show("PAN of DSC Register in E-Filing given and PAN in DSC not matched.");
                    return;
                }

                // createdOn uses local time in a sortable 24-hour format.
                var argSDetail = new SignatureDetailsOther();
                argSDetail.createdOn = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss");
                argSDetail.pan = DSCPan.ToUpper().Trim();
                argSDetail.signature = "";
                argSDetail.type = "191001_RD_2";
                argSDetail.userID = EFilingUserId;
                argSDetail.uniqueId = Guid.NewGuid().ToString();
                // Despite its name this is a plain concatenation, not a digest. It is the
                // uppercase GUID, then the user ID and the PAN exactly as typed, then the type
                // code; for user "U1" and PAN "P1" it is GUID + "U1P1191001_RD_2". Its UTF-8 bytes
                // are what gets signed.
                string hash = argSDetail.uniqueId.ToUpper() + EFilingUserId + DSCPan + argSDetail.type;
                string toBeSignedData = SDU.SignDataWithDSC(SignatoryCertificate, Encoding.UTF8.GetBytes(hash));
                argSDetail.signature = toBeSignedData;
                // This overload takes only the record, because there is no form header in this
                // mode.
                string unsignedSignatureDetail = SDU.GetSignatureDetailXML(argSDetail);
                var signatureObj = new SignatureFileDetails();
                string tempKey = "";
                signatureObj.signatureDtls = SDU.EncryptUsingKeyGenerator(unsignedSignatureDetail, out tempKey);
                signatureObj.certChain = SDU.GetCertificateChain(SignatoryCertificate);
                signatureObj.encryptedKey = SDU.EncryptUsingITDPubKey(tempKey);
                string signatureFileXml = SDU.GetSignatureFileXml(signatureObj);
                // The suggested file name starts with the user ID and a local timestamp. The user
                // chooses the final path.
                string tempFileName = EFilingUserId + "-" + DateTime.Now.ToString("yyyy-MM-dd-HH-mm-sss") + ".signature";
                var sv = new SaveFileDialog();
                sv.FileName = tempFileName;
                // The save dialog appears only after signing and encryption are done, so
                // cancelling throws the finished signature away.
                if (sv.ShowDialog() == DialogResult.Cancel)
                {
                    return;
                }

                File.WriteAllText(sv.FileName, signatureFileXml);
                MessageBox.Show("Signature File generated at " + sv.FileName);
            }
            catch (Exception ex)
            {
                MessageBox.Show("Error at GenerateUniqueSignatureFile :" + ex.Message);
            }
        }

        private void cboSignatoryName_SelectedIndexChanged(object sender, EventArgs e)
        {
            // The guard skips an empty text and the type name a bound DataRowView shows before
            // DisplayMember applies, so only a real selection replaces the current certificate.
            if (!(cboSignatoryName.Text == "" | cboSignatoryName.Text == "System.Data.DataRowView"))
            {
                SignatoryCertificate = null;
                if (cboSignatoryName.SelectedIndex >= 0)
                {
                    var store = new X509Store(StoreName.My, StoreLocation.CurrentUser);
                    store.Open(OpenFlags.ReadOnly);
                    // Looks up the selected thumbprint in the personal store. With validOnly set
                    // to true, a certificate that no longer validates is not found, and
                    // SignatoryCertificate stays null.
                    X509Certificate2Collection filterCertificates = store.Certificates.Find(X509FindType.FindByThumbprint, RuntimeHelpers.GetObjectValue(cboSignatoryName.SelectedValue), true);
                    if (filterCertificates.Count > 0)
                        SignatoryCertificate = filterCertificates[0];
                }
            }
        }

        /// <summary>
        /// Uses the same store filter as LoadSignatoryName but returns items instead of binding
        /// them. An empty AuthPAN returns every usable certificate; otherwise only certificates
        /// whose subject serial number matches the PAN's hash are returned.
        /// </summary>
        public List<CertificateItem> GetCertificateList(string AuthPAN = "")
        {
            var store = new X509Store(StoreLocation.CurrentUser);
            store.Open(OpenFlags.OpenExistingOnly);
            var filterCertificates = store.Certificates.Find(X509FindType.FindByKeyUsage, X509KeyUsageFlags.DigitalSignature, true);
            // For Cert from USB Pendrive Token
            var cerList = new List<CertificateItem>();
            for (int i = 0, loopTo = filterCertificates.Count - 1; i <= loopTo; i++)
            {
                if (filterCertificates[i].HasPrivateKey)
                {
                    try
                    {
                        var pk = filterCertificates[i].PrivateKey;
                        string AuthPANHash = "";
                        if (!string.IsNullOrEmpty(AuthPAN))
                        {
                            using (SHA256 sha256Hash = SHA256.Create())
                            {
                                // The PAN is uppercased and trimmed before hashing, so " abc " and
                                // "ABC" give the same value. The 32-byte SHA-256 digest becomes 64
                                // lowercase hex characters.
                                byte[] bytes = sha256Hash.ComputeHash(Encoding.UTF8.GetBytes(AuthPAN.ToUpper().Trim()));
                                var builder = new StringBuilder();
                                for (int j = 0, loopTo1 = bytes.Length - 1; j <= loopTo1; j++)
                                    builder.Append(bytes[j].ToString("x2"));
                                AuthPANHash = builder.ToString();
                            }

                            string CurrentSubject = filterCertificates[i].Subject.ToString();
                            string serailNo = "";
                            // The subject is split on commas, and the first part starting with
                            // "SERIALNUMBER=" supplies the text after its first "=", trimmed and
                            // without quotes. If no such part exists, serailNo stays "", which
                            // never equals a 64-character hash.
                            foreach (string keys in CurrentSubject.Split(Conversions.ToChar(",")))
                            {
                                if (keys.Trim().StartsWith("SERIALNUMBER="))
                                {
                                    serailNo = keys.Split(Conversions.ToChar("="))[1].Trim().Replace("\"", "");
                                    break;
                                }
                            }

                            // The comparison ignores case, so an uppercase hex serial number in
                            // the certificate still matches the lowercase hash.
                            if (serailNo.Equals(AuthPANHash, StringComparison.CurrentCultureIgnoreCase))
                            {
                                var cItem = new CertificateItem();
                                cItem.CertificateThumbprint = filterCertificates[i].Thumbprint.ToString().ToLower();
                                cItem.SignatoryName = filterCertificates[i].GetNameInfo(X509NameType.SimpleName, false).ToString();
                                cerList.Add(cItem);
                            }
                        }
                        else
                        {
                            var cItem = new CertificateItem();
                            cItem.CertificateThumbprint = filterCertificates[i].Thumbprint.ToString().ToLower();
                            cItem.SignatoryName = filterCertificates[i].GetNameInfo(X509NameType.SimpleName, false).ToString();
                            cerList.Add(cItem);
                        }
                    }
                    catch (Exception ex) { }
                }
            }

            // Certificates that throw while being read are dropped silently, so an empty list can
            // mean no match or no readable key.
            return cerList;
        }
    }
}
