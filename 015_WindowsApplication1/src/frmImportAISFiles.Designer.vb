<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportAISFiles
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportAISFiles))
        Me.btnImport = New System.Windows.Forms.Button()
        Me.chkSal = New System.Windows.Forms.CheckBox()
        Me.chkCG = New System.Windows.Forms.CheckBox()
        Me.chkDiv = New System.Windows.Forms.CheckBox()
        Me.chkOS = New System.Windows.Forms.CheckBox()
        Me.btnDownloadFile = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnFillIncomeHeads = New System.Windows.Forms.Button()
        Me.PictureBoxAISDelete = New System.Windows.Forms.PictureBox()
        Me.btnSaveAIS = New System.Windows.Forms.Button()
        Me.lblChromeDriver = New System.Windows.Forms.LinkLabel()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkImportSharesAndUnitPrice = New System.Windows.Forms.CheckBox()
        Me.ChkRoundUp = New System.Windows.Forms.CheckBox()
        Me.txtTPLicpolicy = New System.Windows.Forms.TextBox()
        Me.txtAISLicpolicy = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.ChkBP = New System.Windows.Forms.CheckBox()
        Me.txtTPBP = New System.Windows.Forms.TextBox()
        Me.txtAISBP = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.chkHP = New System.Windows.Forms.CheckBox()
        Me.lblAISDate = New System.Windows.Forms.Label()
        Me.chkGST = New System.Windows.Forms.CheckBox()
        Me.txtTPGST = New System.Windows.Forms.TextBox()
        Me.txtAISGST = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.chkAdv = New System.Windows.Forms.CheckBox()
        Me.txtTPAdv = New System.Windows.Forms.TextBox()
        Me.txtAISAdv = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtTPRefund = New System.Windows.Forms.TextBox()
        Me.txtTPDeposite = New System.Windows.Forms.TextBox()
        Me.txtTPSaving = New System.Windows.Forms.TextBox()
        Me.txtTPDiv = New System.Windows.Forms.TextBox()
        Me.txtTPLTCG = New System.Windows.Forms.TextBox()
        Me.txtTPSTCG = New System.Windows.Forms.TextBox()
        Me.txtTPHP = New System.Windows.Forms.TextBox()
        Me.txtTPSal = New System.Windows.Forms.TextBox()
        Me.txtAISRefund = New System.Windows.Forms.TextBox()
        Me.txtAISDeposite = New System.Windows.Forms.TextBox()
        Me.txtAISSaving = New System.Windows.Forms.TextBox()
        Me.txtAISDiv = New System.Windows.Forms.TextBox()
        Me.txtAISLTCG = New System.Windows.Forms.TextBox()
        Me.txtAISSTCG = New System.Windows.Forms.TextBox()
        Me.txtAISHP = New System.Windows.Forms.TextBox()
        Me.txtAISSal = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.fswAISPDF = New System.IO.FileSystemWatcher()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        CType(Me.PictureBoxAISDelete, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.fswAISPDF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnImport
        '
        Me.btnImport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImport.Location = New System.Drawing.Point(590, 628)
        Me.btnImport.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(192, 39)
        Me.btnImport.TabIndex = 0
        Me.btnImport.Text = "&Import AIS json File"
        Me.ToolTip1.SetToolTip(Me.btnImport, "Click here to Import Data from json file.")
        Me.btnImport.UseVisualStyleBackColor = True
        '
        'chkSal
        '
        Me.chkSal.AutoSize = True
        Me.chkSal.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSal.ForeColor = System.Drawing.Color.Maroon
        Me.chkSal.Location = New System.Drawing.Point(759, 46)
        Me.chkSal.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkSal.Name = "chkSal"
        Me.chkSal.Size = New System.Drawing.Size(76, 21)
        Me.chkSal.TabIndex = 1
        Me.chkSal.Text = "Salary"
        Me.chkSal.UseVisualStyleBackColor = True
        '
        'chkCG
        '
        Me.chkCG.AutoSize = True
        Me.chkCG.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCG.ForeColor = System.Drawing.Color.Maroon
        Me.chkCG.Location = New System.Drawing.Point(759, 163)
        Me.chkCG.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkCG.Name = "chkCG"
        Me.chkCG.Size = New System.Drawing.Size(127, 21)
        Me.chkCG.TabIndex = 2
        Me.chkCG.Text = "Capital Gains"
        Me.chkCG.UseVisualStyleBackColor = True
        '
        'chkDiv
        '
        Me.chkDiv.AutoSize = True
        Me.chkDiv.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDiv.ForeColor = System.Drawing.Color.Maroon
        Me.chkDiv.Location = New System.Drawing.Point(759, 282)
        Me.chkDiv.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkDiv.Name = "chkDiv"
        Me.chkDiv.Size = New System.Drawing.Size(93, 21)
        Me.chkDiv.TabIndex = 3
        Me.chkDiv.Text = "Dividend"
        Me.chkDiv.UseVisualStyleBackColor = True
        '
        'chkOS
        '
        Me.chkOS.AutoSize = True
        Me.chkOS.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOS.ForeColor = System.Drawing.Color.Maroon
        Me.chkOS.Location = New System.Drawing.Point(759, 317)
        Me.chkOS.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkOS.Name = "chkOS"
        Me.chkOS.Size = New System.Drawing.Size(135, 21)
        Me.chkOS.TabIndex = 4
        Me.chkOS.Text = "Other Sources"
        Me.chkOS.UseVisualStyleBackColor = True
        '
        'btnDownloadFile
        '
        Me.btnDownloadFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDownloadFile.Location = New System.Drawing.Point(90, 625)
        Me.btnDownloadFile.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnDownloadFile.Name = "btnDownloadFile"
        Me.btnDownloadFile.Size = New System.Drawing.Size(223, 39)
        Me.btnDownloadFile.TabIndex = 5
        Me.btnDownloadFile.Text = "&Download AIS json File"
        Me.ToolTip1.SetToolTip(Me.btnDownloadFile, "Click here to download json file from Income Tax Portal")
        Me.btnDownloadFile.UseVisualStyleBackColor = True
        '
        'btnFillIncomeHeads
        '
        Me.btnFillIncomeHeads.Enabled = False
        Me.btnFillIncomeHeads.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFillIncomeHeads.Location = New System.Drawing.Point(821, 620)
        Me.btnFillIncomeHeads.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnFillIncomeHeads.Name = "btnFillIncomeHeads"
        Me.btnFillIncomeHeads.Size = New System.Drawing.Size(282, 53)
        Me.btnFillIncomeHeads.TabIndex = 11
        Me.btnFillIncomeHeads.Text = "&Transfer Data from AIS to Income Heads"
        Me.ToolTip1.SetToolTip(Me.btnFillIncomeHeads, "Click here to Fill Data in Income Heads.")
        Me.btnFillIncomeHeads.UseVisualStyleBackColor = True
        '
        'PictureBoxAISDelete
        '
        Me.PictureBoxAISDelete.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBoxAISDelete.BackgroundImage = My.Resources.Resources.Delete
        Me.PictureBoxAISDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBoxAISDelete.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBoxAISDelete.Location = New System.Drawing.Point(526, 627)
        Me.PictureBoxAISDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBoxAISDelete.Name = "PictureBoxAISDelete"
        Me.PictureBoxAISDelete.Size = New System.Drawing.Size(29, 38)
        Me.PictureBoxAISDelete.TabIndex = 337
        Me.PictureBoxAISDelete.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBoxAISDelete, "Click here to delete saved AIS file.")
        '
        'btnSaveAIS
        '
        Me.btnSaveAIS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSaveAIS.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveAIS.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSaveAIS.Location = New System.Drawing.Point(349, 626)
        Me.btnSaveAIS.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSaveAIS.Name = "btnSaveAIS"
        Me.btnSaveAIS.Size = New System.Drawing.Size(173, 39)
        Me.btnSaveAIS.TabIndex = 336
        Me.btnSaveAIS.Text = "Save AIS Pdf File"
        Me.ToolTip1.SetToolTip(Me.btnSaveAIS, "Download  AIS for selected Assessee and AY")
        Me.btnSaveAIS.UseVisualStyleBackColor = True
        '
        'lblChromeDriver
        '
        Me.lblChromeDriver.AutoSize = True
        Me.lblChromeDriver.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChromeDriver.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblChromeDriver.Location = New System.Drawing.Point(879, 9)
        Me.lblChromeDriver.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblChromeDriver.Name = "lblChromeDriver"
        Me.lblChromeDriver.Size = New System.Drawing.Size(176, 18)
        Me.lblChromeDriver.TabIndex = 339
        Me.lblChromeDriver.TabStop = True
        Me.lblChromeDriver.Text = "Update Chrome Driver"
        Me.ToolTip1.SetToolTip(Me.lblChromeDriver, "click here for TDS in the hands of spouse as per section 5A or any other person a" &
        "s per rule 37BA(2) (if applicable).")
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(600, 681)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(147, 30)
        Me.btnClose.TabIndex = 6
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Maroon
        Me.Label1.Location = New System.Drawing.Point(745, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(220, 17)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Untick, If don't want to Import"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(80, 689)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(27, 23)
        Me.ProgressBar1.TabIndex = 8
        Me.ProgressBar1.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(311, 370)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(0, 18)
        Me.Label2.TabIndex = 9
        '
        'Timer1
        '
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkImportSharesAndUnitPrice)
        Me.GroupBox1.Controls.Add(Me.ChkRoundUp)
        Me.GroupBox1.Controls.Add(Me.txtTPLicpolicy)
        Me.GroupBox1.Controls.Add(Me.txtAISLicpolicy)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.ChkBP)
        Me.GroupBox1.Controls.Add(Me.txtTPBP)
        Me.GroupBox1.Controls.Add(Me.txtAISBP)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.chkHP)
        Me.GroupBox1.Controls.Add(Me.lblAISDate)
        Me.GroupBox1.Controls.Add(Me.chkGST)
        Me.GroupBox1.Controls.Add(Me.txtTPGST)
        Me.GroupBox1.Controls.Add(Me.txtAISGST)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.chkAdv)
        Me.GroupBox1.Controls.Add(Me.txtTPAdv)
        Me.GroupBox1.Controls.Add(Me.txtAISAdv)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.txtTPRefund)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtTPDeposite)
        Me.GroupBox1.Controls.Add(Me.txtTPSaving)
        Me.GroupBox1.Controls.Add(Me.txtTPDiv)
        Me.GroupBox1.Controls.Add(Me.chkDiv)
        Me.GroupBox1.Controls.Add(Me.chkOS)
        Me.GroupBox1.Controls.Add(Me.txtTPLTCG)
        Me.GroupBox1.Controls.Add(Me.txtTPSTCG)
        Me.GroupBox1.Controls.Add(Me.chkCG)
        Me.GroupBox1.Controls.Add(Me.txtTPHP)
        Me.GroupBox1.Controls.Add(Me.chkSal)
        Me.GroupBox1.Controls.Add(Me.txtTPSal)
        Me.GroupBox1.Controls.Add(Me.txtAISRefund)
        Me.GroupBox1.Controls.Add(Me.txtAISDeposite)
        Me.GroupBox1.Controls.Add(Me.txtAISSaving)
        Me.GroupBox1.Controls.Add(Me.txtAISDiv)
        Me.GroupBox1.Controls.Add(Me.txtAISLTCG)
        Me.GroupBox1.Controls.Add(Me.txtAISSTCG)
        Me.GroupBox1.Controls.Add(Me.txtAISHP)
        Me.GroupBox1.Controls.Add(Me.txtAISSal)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(90, 33)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1097, 544)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Income Details"
        '
        'chkImportSharesAndUnitPrice
        '
        Me.chkImportSharesAndUnitPrice.AutoSize = True
        Me.chkImportSharesAndUnitPrice.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkImportSharesAndUnitPrice.ForeColor = System.Drawing.Color.Blue
        Me.chkImportSharesAndUnitPrice.Location = New System.Drawing.Point(62, 238)
        Me.chkImportSharesAndUnitPrice.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkImportSharesAndUnitPrice.Name = "chkImportSharesAndUnitPrice"
        Me.chkImportSharesAndUnitPrice.Size = New System.Drawing.Size(924, 24)
        Me.chkImportSharesAndUnitPrice.TabIndex = 45
        Me.chkImportSharesAndUnitPrice.Text = "Import no.of Shares and per unit Price (Not recommended to avoid rounding error i" &
    "n  LTCG STCG Shares)"
        Me.chkImportSharesAndUnitPrice.UseVisualStyleBackColor = True
        '
        'ChkRoundUp
        '
        Me.ChkRoundUp.AutoSize = True
        Me.ChkRoundUp.Checked = True
        Me.ChkRoundUp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkRoundUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkRoundUp.ForeColor = System.Drawing.Color.Blue
        Me.ChkRoundUp.Location = New System.Drawing.Point(759, 191)
        Me.ChkRoundUp.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ChkRoundUp.Name = "ChkRoundUp"
        Me.ChkRoundUp.Size = New System.Drawing.Size(241, 21)
        Me.ChkRoundUp.TabIndex = 44
        Me.ChkRoundUp.Text = "Always Round Off CG Income"
        Me.ChkRoundUp.UseVisualStyleBackColor = True
        '
        'txtTPLicpolicy
        '
        Me.txtTPLicpolicy.Location = New System.Drawing.Point(591, 418)
        Me.txtTPLicpolicy.Name = "txtTPLicpolicy"
        Me.txtTPLicpolicy.ReadOnly = True
        Me.txtTPLicpolicy.Size = New System.Drawing.Size(126, 24)
        Me.txtTPLicpolicy.TabIndex = 43
        Me.txtTPLicpolicy.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAISLicpolicy
        '
        Me.txtAISLicpolicy.Location = New System.Drawing.Point(367, 418)
        Me.txtAISLicpolicy.Name = "txtAISLicpolicy"
        Me.txtAISLicpolicy.ReadOnly = True
        Me.txtAISLicpolicy.Size = New System.Drawing.Size(136, 24)
        Me.txtAISLicpolicy.TabIndex = 42
        Me.txtAISLicpolicy.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(60, 419)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(262, 18)
        Me.Label20.TabIndex = 41
        Me.Label20.Text = "Income From life insurance policy"
        '
        'ChkBP
        '
        Me.ChkBP.AutoSize = True
        Me.ChkBP.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkBP.ForeColor = System.Drawing.Color.Maroon
        Me.ChkBP.Location = New System.Drawing.Point(759, 119)
        Me.ChkBP.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ChkBP.Name = "ChkBP"
        Me.ChkBP.Size = New System.Drawing.Size(177, 21)
        Me.ChkBP.TabIndex = 40
        Me.ChkBP.Text = "Business/Profession"
        Me.ChkBP.UseVisualStyleBackColor = True
        '
        'txtTPBP
        '
        Me.txtTPBP.Location = New System.Drawing.Point(591, 115)
        Me.txtTPBP.Name = "txtTPBP"
        Me.txtTPBP.ReadOnly = True
        Me.txtTPBP.Size = New System.Drawing.Size(126, 24)
        Me.txtTPBP.TabIndex = 39
        Me.txtTPBP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAISBP
        '
        Me.txtAISBP.Location = New System.Drawing.Point(367, 115)
        Me.txtAISBP.Name = "txtAISBP"
        Me.txtAISBP.ReadOnly = True
        Me.txtAISBP.Size = New System.Drawing.Size(136, 24)
        Me.txtAISBP.TabIndex = 38
        Me.txtAISBP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(59, 115)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(164, 18)
        Me.Label16.TabIndex = 37
        Me.Label16.Text = "Business/Profession"
        '
        'chkHP
        '
        Me.chkHP.AutoSize = True
        Me.chkHP.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHP.ForeColor = System.Drawing.Color.Maroon
        Me.chkHP.Location = New System.Drawing.Point(759, 83)
        Me.chkHP.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkHP.Name = "chkHP"
        Me.chkHP.Size = New System.Drawing.Size(143, 21)
        Me.chkHP.TabIndex = 36
        Me.chkHP.Text = "House Property"
        Me.chkHP.UseVisualStyleBackColor = True
        '
        'lblAISDate
        '
        Me.lblAISDate.AutoSize = True
        Me.lblAISDate.ForeColor = System.Drawing.Color.Maroon
        Me.lblAISDate.Location = New System.Drawing.Point(27, 400)
        Me.lblAISDate.Name = "lblAISDate"
        Me.lblAISDate.Size = New System.Drawing.Size(0, 18)
        Me.lblAISDate.TabIndex = 35
        '
        'chkGST
        '
        Me.chkGST.AutoSize = True
        Me.chkGST.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkGST.ForeColor = System.Drawing.Color.Maroon
        Me.chkGST.Location = New System.Drawing.Point(759, 492)
        Me.chkGST.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkGST.Name = "chkGST"
        Me.chkGST.Size = New System.Drawing.Size(133, 21)
        Me.chkGST.TabIndex = 34
        Me.chkGST.Text = "GST Turnover"
        Me.chkGST.UseVisualStyleBackColor = True
        '
        'txtTPGST
        '
        Me.txtTPGST.Location = New System.Drawing.Point(591, 487)
        Me.txtTPGST.Name = "txtTPGST"
        Me.txtTPGST.ReadOnly = True
        Me.txtTPGST.Size = New System.Drawing.Size(126, 24)
        Me.txtTPGST.TabIndex = 33
        Me.txtTPGST.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAISGST
        '
        Me.txtAISGST.Location = New System.Drawing.Point(367, 486)
        Me.txtAISGST.Name = "txtAISGST"
        Me.txtAISGST.ReadOnly = True
        Me.txtAISGST.Size = New System.Drawing.Size(136, 24)
        Me.txtAISGST.TabIndex = 32
        Me.txtAISGST.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(59, 484)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(114, 18)
        Me.Label15.TabIndex = 31
        Me.Label15.Text = "GST Turnover"
        '
        'chkAdv
        '
        Me.chkAdv.AutoSize = True
        Me.chkAdv.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAdv.ForeColor = System.Drawing.Color.Maroon
        Me.chkAdv.Location = New System.Drawing.Point(759, 456)
        Me.chkAdv.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkAdv.Name = "chkAdv"
        Me.chkAdv.Size = New System.Drawing.Size(123, 21)
        Me.chkAdv.TabIndex = 30
        Me.chkAdv.Text = "Advance Tax"
        Me.chkAdv.UseVisualStyleBackColor = True
        '
        'txtTPAdv
        '
        Me.txtTPAdv.Location = New System.Drawing.Point(591, 453)
        Me.txtTPAdv.Name = "txtTPAdv"
        Me.txtTPAdv.ReadOnly = True
        Me.txtTPAdv.Size = New System.Drawing.Size(126, 24)
        Me.txtTPAdv.TabIndex = 29
        Me.txtTPAdv.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAISAdv
        '
        Me.txtAISAdv.Location = New System.Drawing.Point(367, 453)
        Me.txtAISAdv.Name = "txtAISAdv"
        Me.txtAISAdv.ReadOnly = True
        Me.txtAISAdv.Size = New System.Drawing.Size(136, 24)
        Me.txtAISAdv.TabIndex = 28
        Me.txtAISAdv.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(59, 452)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(103, 18)
        Me.Label14.TabIndex = 27
        Me.Label14.Text = "Advance Tax"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(597, 18)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(115, 18)
        Me.Label13.TabIndex = 26
        Me.Label13.Text = "Software Data"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(399, 18)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(73, 18)
        Me.Label12.TabIndex = 25
        Me.Label12.Text = "AIS Data"
        '
        'txtTPRefund
        '
        Me.txtTPRefund.Location = New System.Drawing.Point(591, 383)
        Me.txtTPRefund.Name = "txtTPRefund"
        Me.txtTPRefund.ReadOnly = True
        Me.txtTPRefund.Size = New System.Drawing.Size(126, 24)
        Me.txtTPRefund.TabIndex = 24
        Me.txtTPRefund.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTPDeposite
        '
        Me.txtTPDeposite.Location = New System.Drawing.Point(591, 350)
        Me.txtTPDeposite.Name = "txtTPDeposite"
        Me.txtTPDeposite.ReadOnly = True
        Me.txtTPDeposite.Size = New System.Drawing.Size(126, 24)
        Me.txtTPDeposite.TabIndex = 23
        Me.txtTPDeposite.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTPSaving
        '
        Me.txtTPSaving.Location = New System.Drawing.Point(591, 316)
        Me.txtTPSaving.Name = "txtTPSaving"
        Me.txtTPSaving.ReadOnly = True
        Me.txtTPSaving.Size = New System.Drawing.Size(126, 24)
        Me.txtTPSaving.TabIndex = 22
        Me.txtTPSaving.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTPDiv
        '
        Me.txtTPDiv.Location = New System.Drawing.Point(591, 281)
        Me.txtTPDiv.Name = "txtTPDiv"
        Me.txtTPDiv.ReadOnly = True
        Me.txtTPDiv.Size = New System.Drawing.Size(126, 24)
        Me.txtTPDiv.TabIndex = 21
        Me.txtTPDiv.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTPLTCG
        '
        Me.txtTPLTCG.Location = New System.Drawing.Point(591, 196)
        Me.txtTPLTCG.Name = "txtTPLTCG"
        Me.txtTPLTCG.ReadOnly = True
        Me.txtTPLTCG.Size = New System.Drawing.Size(126, 24)
        Me.txtTPLTCG.TabIndex = 20
        Me.txtTPLTCG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTPSTCG
        '
        Me.txtTPSTCG.Location = New System.Drawing.Point(591, 162)
        Me.txtTPSTCG.Name = "txtTPSTCG"
        Me.txtTPSTCG.ReadOnly = True
        Me.txtTPSTCG.Size = New System.Drawing.Size(126, 24)
        Me.txtTPSTCG.TabIndex = 19
        Me.txtTPSTCG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTPHP
        '
        Me.txtTPHP.Location = New System.Drawing.Point(591, 81)
        Me.txtTPHP.Name = "txtTPHP"
        Me.txtTPHP.ReadOnly = True
        Me.txtTPHP.Size = New System.Drawing.Size(126, 24)
        Me.txtTPHP.TabIndex = 18
        Me.txtTPHP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTPSal
        '
        Me.txtTPSal.Location = New System.Drawing.Point(591, 48)
        Me.txtTPSal.Name = "txtTPSal"
        Me.txtTPSal.ReadOnly = True
        Me.txtTPSal.Size = New System.Drawing.Size(126, 24)
        Me.txtTPSal.TabIndex = 17
        Me.txtTPSal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAISRefund
        '
        Me.txtAISRefund.Location = New System.Drawing.Point(367, 383)
        Me.txtAISRefund.Name = "txtAISRefund"
        Me.txtAISRefund.ReadOnly = True
        Me.txtAISRefund.Size = New System.Drawing.Size(136, 24)
        Me.txtAISRefund.TabIndex = 16
        Me.txtAISRefund.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAISDeposite
        '
        Me.txtAISDeposite.Location = New System.Drawing.Point(367, 350)
        Me.txtAISDeposite.Name = "txtAISDeposite"
        Me.txtAISDeposite.ReadOnly = True
        Me.txtAISDeposite.Size = New System.Drawing.Size(136, 24)
        Me.txtAISDeposite.TabIndex = 15
        Me.txtAISDeposite.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAISSaving
        '
        Me.txtAISSaving.Location = New System.Drawing.Point(367, 316)
        Me.txtAISSaving.Name = "txtAISSaving"
        Me.txtAISSaving.ReadOnly = True
        Me.txtAISSaving.Size = New System.Drawing.Size(136, 24)
        Me.txtAISSaving.TabIndex = 14
        Me.txtAISSaving.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAISDiv
        '
        Me.txtAISDiv.Location = New System.Drawing.Point(367, 283)
        Me.txtAISDiv.Name = "txtAISDiv"
        Me.txtAISDiv.ReadOnly = True
        Me.txtAISDiv.Size = New System.Drawing.Size(136, 24)
        Me.txtAISDiv.TabIndex = 13
        Me.txtAISDiv.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAISLTCG
        '
        Me.txtAISLTCG.Location = New System.Drawing.Point(367, 196)
        Me.txtAISLTCG.Name = "txtAISLTCG"
        Me.txtAISLTCG.ReadOnly = True
        Me.txtAISLTCG.Size = New System.Drawing.Size(136, 24)
        Me.txtAISLTCG.TabIndex = 12
        Me.txtAISLTCG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAISSTCG
        '
        Me.txtAISSTCG.Location = New System.Drawing.Point(367, 162)
        Me.txtAISSTCG.Name = "txtAISSTCG"
        Me.txtAISSTCG.ReadOnly = True
        Me.txtAISSTCG.Size = New System.Drawing.Size(136, 24)
        Me.txtAISSTCG.TabIndex = 11
        Me.txtAISSTCG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAISHP
        '
        Me.txtAISHP.Location = New System.Drawing.Point(367, 81)
        Me.txtAISHP.Name = "txtAISHP"
        Me.txtAISHP.ReadOnly = True
        Me.txtAISHP.Size = New System.Drawing.Size(136, 24)
        Me.txtAISHP.TabIndex = 10
        Me.txtAISHP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAISSal
        '
        Me.txtAISSal.Location = New System.Drawing.Point(367, 48)
        Me.txtAISSal.Name = "txtAISSal"
        Me.txtAISSal.ReadOnly = True
        Me.txtAISSal.Size = New System.Drawing.Size(136, 24)
        Me.txtAISSal.TabIndex = 9
        Me.txtAISSal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(94, 202)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(52, 18)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "LTCG"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(94, 169)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(54, 18)
        Me.Label10.TabIndex = 7
        Me.Label10.Text = "STCG"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(59, 143)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(109, 18)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "Capital Gains"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(59, 385)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(259, 18)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "Interest From Income Tax Refund"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(59, 353)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(181, 18)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "Interest From Deposite"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(59, 320)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(207, 18)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Interest From Saving Bank"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(59, 286)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 18)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Dividend"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(59, 84)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(126, 18)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "House Property"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(60, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 18)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Salary"
        '
        'btnDelete
        '
        Me.btnDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.Location = New System.Drawing.Point(432, 681)
        Me.btnDelete.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(156, 30)
        Me.btnDelete.TabIndex = 12
        Me.btnDelete.Text = "&Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'fswAISPDF
        '
        Me.fswAISPDF.EnableRaisingEvents = True
        Me.fswAISPDF.SynchronizingObject = Me
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.DarkRed
        Me.Label17.Location = New System.Drawing.Point(394, 597)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(329, 18)
        Me.Label17.TabIndex = 342
        Me.Label17.Text = "Import the latest downloaded AIS Json File"
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label19.Location = New System.Drawing.Point(76, 805)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(1049, 57)
        Me.Label19.TabIndex = 344
        Me.Label19.Text = resources.GetString("Label19.Text")
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label18.Location = New System.Drawing.Point(77, 727)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(1028, 58)
        Me.Label18.TabIndex = 343
        Me.Label18.Text = resources.GetString("Label18.Text")
        '
        'frmImportAISFiles
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1252, 810)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.lblChromeDriver)
        Me.Controls.Add(Me.PictureBoxAISDelete)
        Me.Controls.Add(Me.btnSaveAIS)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnFillIncomeHeads)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnDownloadFile)
        Me.Controls.Add(Me.btnImport)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MaximizeBox = False
        Me.Name = "frmImportAISFiles"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "GalreRen IT Import AIS Report"
        CType(Me.PictureBoxAISDelete, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.fswAISPDF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnImport As System.Windows.Forms.Button
    Friend WithEvents chkSal As System.Windows.Forms.CheckBox
    Friend WithEvents chkCG As System.Windows.Forms.CheckBox
    Friend WithEvents chkDiv As System.Windows.Forms.CheckBox
    Friend WithEvents chkOS As System.Windows.Forms.CheckBox
    Friend WithEvents btnDownloadFile As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtTPRefund As System.Windows.Forms.TextBox
    Friend WithEvents txtTPDeposite As System.Windows.Forms.TextBox
    Friend WithEvents txtTPSaving As System.Windows.Forms.TextBox
    Friend WithEvents txtTPDiv As System.Windows.Forms.TextBox
    Friend WithEvents txtTPLTCG As System.Windows.Forms.TextBox
    Friend WithEvents txtTPSTCG As System.Windows.Forms.TextBox
    Friend WithEvents txtTPHP As System.Windows.Forms.TextBox
    Friend WithEvents txtTPSal As System.Windows.Forms.TextBox
    Friend WithEvents txtAISRefund As System.Windows.Forms.TextBox
    Friend WithEvents txtAISDeposite As System.Windows.Forms.TextBox
    Friend WithEvents txtAISSaving As System.Windows.Forms.TextBox
    Friend WithEvents txtAISDiv As System.Windows.Forms.TextBox
    Friend WithEvents txtAISLTCG As System.Windows.Forms.TextBox
    Friend WithEvents txtAISSTCG As System.Windows.Forms.TextBox
    Friend WithEvents txtAISHP As System.Windows.Forms.TextBox
    Friend WithEvents txtAISSal As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnFillIncomeHeads As Button
    Friend WithEvents chkGST As CheckBox
    Friend WithEvents txtTPGST As TextBox
    Friend WithEvents txtAISGST As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents chkAdv As CheckBox
    Friend WithEvents txtTPAdv As TextBox
    Friend WithEvents txtAISAdv As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents lblAISDate As Label
    Friend WithEvents btnDelete As Button
    Friend WithEvents chkHP As CheckBox
    Friend WithEvents PictureBoxAISDelete As PictureBox
    Friend WithEvents btnSaveAIS As Button
    Friend WithEvents fswAISPDF As IO.FileSystemWatcher
    Friend WithEvents txtTPBP As TextBox
    Friend WithEvents txtAISBP As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents ChkBP As CheckBox
    Friend WithEvents lblChromeDriver As LinkLabel
    Friend WithEvents Label17 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents txtTPLicpolicy As TextBox
    Friend WithEvents txtAISLicpolicy As TextBox
    Friend WithEvents Label20 As Label
    Friend WithEvents ChkRoundUp As CheckBox
    Friend WithEvents chkImportSharesAndUnitPrice As CheckBox
    Friend WithEvents Label18 As Label
End Class
