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
        Me.btnClose = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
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
        Me.ChkAISJson = New System.Windows.Forms.CheckBox()
        Me.chkHP = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnImport
        '
        Me.btnImport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImport.Location = New System.Drawing.Point(407, 468)
        Me.btnImport.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(219, 39)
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
        Me.chkSal.Location = New System.Drawing.Point(759, 50)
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
        Me.chkCG.Location = New System.Drawing.Point(759, 145)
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
        Me.chkDiv.Location = New System.Drawing.Point(759, 226)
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
        Me.chkOS.Location = New System.Drawing.Point(759, 265)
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
        Me.btnDownloadFile.Location = New System.Drawing.Point(54, 468)
        Me.btnDownloadFile.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnDownloadFile.Name = "btnDownloadFile"
        Me.btnDownloadFile.Size = New System.Drawing.Size(236, 39)
        Me.btnDownloadFile.TabIndex = 5
        Me.btnDownloadFile.Text = "&Download AIS json File"
        Me.ToolTip1.SetToolTip(Me.btnDownloadFile, "Click here to download json file from Income Tax Portal")
        Me.btnDownloadFile.UseVisualStyleBackColor = True
        '
        'btnFillIncomeHeads
        '
        Me.btnFillIncomeHeads.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFillIncomeHeads.Location = New System.Drawing.Point(743, 468)
        Me.btnFillIncomeHeads.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnFillIncomeHeads.Name = "btnFillIncomeHeads"
        Me.btnFillIncomeHeads.Size = New System.Drawing.Size(250, 53)
        Me.btnFillIncomeHeads.TabIndex = 11
        Me.btnFillIncomeHeads.Text = "&Transfer Data from AIS to Income Heads"
        Me.ToolTip1.SetToolTip(Me.btnFillIncomeHeads, "Click here to Fill Data in Income Heads.")
        Me.btnFillIncomeHeads.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(417, 539)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(196, 39)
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
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 579)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(61, 23)
        Me.ProgressBar1.TabIndex = 8
        Me.ProgressBar1.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(233, 349)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(0, 18)
        Me.Label2.TabIndex = 9
        '
        'Timer1
        '
        '
        'GroupBox1
        '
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
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(989, 440)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Income Details"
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
        Me.chkGST.Location = New System.Drawing.Point(759, 398)
        Me.chkGST.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkGST.Name = "chkGST"
        Me.chkGST.Size = New System.Drawing.Size(133, 21)
        Me.chkGST.TabIndex = 34
        Me.chkGST.Text = "GST Turnover"
        Me.chkGST.UseVisualStyleBackColor = True
        '
        'txtTPGST
        '
        Me.txtTPGST.Location = New System.Drawing.Point(591, 401)
        Me.txtTPGST.Name = "txtTPGST"
        Me.txtTPGST.ReadOnly = True
        Me.txtTPGST.Size = New System.Drawing.Size(126, 24)
        Me.txtTPGST.TabIndex = 33
        Me.txtTPGST.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAISGST
        '
        Me.txtAISGST.Location = New System.Drawing.Point(367, 401)
        Me.txtAISGST.Name = "txtAISGST"
        Me.txtAISGST.ReadOnly = True
        Me.txtAISGST.Size = New System.Drawing.Size(136, 24)
        Me.txtAISGST.TabIndex = 32
        Me.txtAISGST.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(59, 400)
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
        Me.chkAdv.Location = New System.Drawing.Point(759, 361)
        Me.chkAdv.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkAdv.Name = "chkAdv"
        Me.chkAdv.Size = New System.Drawing.Size(123, 21)
        Me.chkAdv.TabIndex = 30
        Me.chkAdv.Text = "Advance Tax"
        Me.chkAdv.UseVisualStyleBackColor = True
        '
        'txtTPAdv
        '
        Me.txtTPAdv.Location = New System.Drawing.Point(591, 364)
        Me.txtTPAdv.Name = "txtTPAdv"
        Me.txtTPAdv.ReadOnly = True
        Me.txtTPAdv.Size = New System.Drawing.Size(126, 24)
        Me.txtTPAdv.TabIndex = 29
        Me.txtTPAdv.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAISAdv
        '
        Me.txtAISAdv.Location = New System.Drawing.Point(367, 364)
        Me.txtAISAdv.Name = "txtAISAdv"
        Me.txtAISAdv.ReadOnly = True
        Me.txtAISAdv.Size = New System.Drawing.Size(136, 24)
        Me.txtAISAdv.TabIndex = 28
        Me.txtAISAdv.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(59, 363)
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
        Me.txtTPRefund.Location = New System.Drawing.Point(591, 330)
        Me.txtTPRefund.Name = "txtTPRefund"
        Me.txtTPRefund.ReadOnly = True
        Me.txtTPRefund.Size = New System.Drawing.Size(126, 24)
        Me.txtTPRefund.TabIndex = 24
        Me.txtTPRefund.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTPDeposite
        '
        Me.txtTPDeposite.Location = New System.Drawing.Point(591, 297)
        Me.txtTPDeposite.Name = "txtTPDeposite"
        Me.txtTPDeposite.ReadOnly = True
        Me.txtTPDeposite.Size = New System.Drawing.Size(126, 24)
        Me.txtTPDeposite.TabIndex = 23
        Me.txtTPDeposite.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTPSaving
        '
        Me.txtTPSaving.Location = New System.Drawing.Point(591, 265)
        Me.txtTPSaving.Name = "txtTPSaving"
        Me.txtTPSaving.ReadOnly = True
        Me.txtTPSaving.Size = New System.Drawing.Size(126, 24)
        Me.txtTPSaving.TabIndex = 22
        Me.txtTPSaving.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTPDiv
        '
        Me.txtTPDiv.Location = New System.Drawing.Point(591, 226)
        Me.txtTPDiv.Name = "txtTPDiv"
        Me.txtTPDiv.ReadOnly = True
        Me.txtTPDiv.Size = New System.Drawing.Size(126, 24)
        Me.txtTPDiv.TabIndex = 21
        Me.txtTPDiv.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTPLTCG
        '
        Me.txtTPLTCG.Location = New System.Drawing.Point(591, 179)
        Me.txtTPLTCG.Name = "txtTPLTCG"
        Me.txtTPLTCG.ReadOnly = True
        Me.txtTPLTCG.Size = New System.Drawing.Size(126, 24)
        Me.txtTPLTCG.TabIndex = 20
        Me.txtTPLTCG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTPSTCG
        '
        Me.txtTPSTCG.Location = New System.Drawing.Point(591, 145)
        Me.txtTPSTCG.Name = "txtTPSTCG"
        Me.txtTPSTCG.ReadOnly = True
        Me.txtTPSTCG.Size = New System.Drawing.Size(126, 24)
        Me.txtTPSTCG.TabIndex = 19
        Me.txtTPSTCG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTPHP
        '
        Me.txtTPHP.Location = New System.Drawing.Point(591, 90)
        Me.txtTPHP.Name = "txtTPHP"
        Me.txtTPHP.ReadOnly = True
        Me.txtTPHP.Size = New System.Drawing.Size(126, 24)
        Me.txtTPHP.TabIndex = 18
        Me.txtTPHP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTPSal
        '
        Me.txtTPSal.Location = New System.Drawing.Point(591, 52)
        Me.txtTPSal.Name = "txtTPSal"
        Me.txtTPSal.ReadOnly = True
        Me.txtTPSal.Size = New System.Drawing.Size(126, 24)
        Me.txtTPSal.TabIndex = 17
        Me.txtTPSal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAISRefund
        '
        Me.txtAISRefund.Location = New System.Drawing.Point(367, 330)
        Me.txtAISRefund.Name = "txtAISRefund"
        Me.txtAISRefund.ReadOnly = True
        Me.txtAISRefund.Size = New System.Drawing.Size(136, 24)
        Me.txtAISRefund.TabIndex = 16
        Me.txtAISRefund.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAISDeposite
        '
        Me.txtAISDeposite.Location = New System.Drawing.Point(367, 297)
        Me.txtAISDeposite.Name = "txtAISDeposite"
        Me.txtAISDeposite.ReadOnly = True
        Me.txtAISDeposite.Size = New System.Drawing.Size(136, 24)
        Me.txtAISDeposite.TabIndex = 15
        Me.txtAISDeposite.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAISSaving
        '
        Me.txtAISSaving.Location = New System.Drawing.Point(367, 265)
        Me.txtAISSaving.Name = "txtAISSaving"
        Me.txtAISSaving.ReadOnly = True
        Me.txtAISSaving.Size = New System.Drawing.Size(136, 24)
        Me.txtAISSaving.TabIndex = 14
        Me.txtAISSaving.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAISDiv
        '
        Me.txtAISDiv.Location = New System.Drawing.Point(367, 228)
        Me.txtAISDiv.Name = "txtAISDiv"
        Me.txtAISDiv.ReadOnly = True
        Me.txtAISDiv.Size = New System.Drawing.Size(136, 24)
        Me.txtAISDiv.TabIndex = 13
        Me.txtAISDiv.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAISLTCG
        '
        Me.txtAISLTCG.Location = New System.Drawing.Point(367, 179)
        Me.txtAISLTCG.Name = "txtAISLTCG"
        Me.txtAISLTCG.ReadOnly = True
        Me.txtAISLTCG.Size = New System.Drawing.Size(136, 24)
        Me.txtAISLTCG.TabIndex = 12
        Me.txtAISLTCG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAISSTCG
        '
        Me.txtAISSTCG.Location = New System.Drawing.Point(367, 145)
        Me.txtAISSTCG.Name = "txtAISSTCG"
        Me.txtAISSTCG.ReadOnly = True
        Me.txtAISSTCG.Size = New System.Drawing.Size(136, 24)
        Me.txtAISSTCG.TabIndex = 11
        Me.txtAISSTCG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAISHP
        '
        Me.txtAISHP.Location = New System.Drawing.Point(367, 90)
        Me.txtAISHP.Name = "txtAISHP"
        Me.txtAISHP.ReadOnly = True
        Me.txtAISHP.Size = New System.Drawing.Size(136, 24)
        Me.txtAISHP.TabIndex = 10
        Me.txtAISHP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAISSal
        '
        Me.txtAISSal.Location = New System.Drawing.Point(367, 52)
        Me.txtAISSal.Name = "txtAISSal"
        Me.txtAISSal.ReadOnly = True
        Me.txtAISSal.Size = New System.Drawing.Size(136, 24)
        Me.txtAISSal.TabIndex = 9
        Me.txtAISSal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(94, 186)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(52, 18)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "LTCG"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(94, 153)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(54, 18)
        Me.Label10.TabIndex = 7
        Me.Label10.Text = "STCG"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(59, 124)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(109, 18)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "Capital Gains"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(59, 329)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(259, 18)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "Interest From Income Tax Refund"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(59, 299)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(181, 18)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "Interest From Deposite"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(59, 269)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(207, 18)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Interest From Saving Bank"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(59, 228)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 18)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Dividend"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(59, 93)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(126, 18)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "House Property"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(60, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 18)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Salary"
        '
        'btnDelete
        '
        Me.btnDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.Location = New System.Drawing.Point(94, 533)
        Me.btnDelete.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(103, 45)
        Me.btnDelete.TabIndex = 12
        Me.btnDelete.Text = "&Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'ChkAISJson
        '
        Me.ChkAISJson.AutoSize = True
        Me.ChkAISJson.Font = New System.Drawing.Font("Times New Roman", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkAISJson.ForeColor = System.Drawing.Color.Maroon
        Me.ChkAISJson.Location = New System.Drawing.Point(894, 549)
        Me.ChkAISJson.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ChkAISJson.Name = "ChkAISJson"
        Me.ChkAISJson.Size = New System.Drawing.Size(93, 21)
        Me.ChkAISJson.TabIndex = 36
        Me.ChkAISJson.Text = "AIS JSON"
        Me.ChkAISJson.UseVisualStyleBackColor = True
        '
        'chkHP
        '
        Me.chkHP.AutoSize = True
        Me.chkHP.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHP.ForeColor = System.Drawing.Color.Maroon
        Me.chkHP.Location = New System.Drawing.Point(759, 90)
        Me.chkHP.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkHP.Name = "chkHP"
        Me.chkHP.Size = New System.Drawing.Size(143, 21)
        Me.chkHP.TabIndex = 36
        Me.chkHP.Text = "House Property"
        Me.chkHP.UseVisualStyleBackColor = True
        '
        'frmImportAISFiles
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1027, 614)
        Me.Controls.Add(Me.ChkAISJson)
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
        Me.Text = "TaxPro IT Import AIS Report"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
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
    Friend WithEvents btnFillIncomeHeads As System.Windows.Forms.Button
    Friend WithEvents chkGST As System.Windows.Forms.CheckBox
    Friend WithEvents txtTPGST As System.Windows.Forms.TextBox
    Friend WithEvents txtAISGST As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents chkAdv As System.Windows.Forms.CheckBox
    Friend WithEvents txtTPAdv As System.Windows.Forms.TextBox
    Friend WithEvents txtAISAdv As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblAISDate As System.Windows.Forms.Label
    Friend WithEvents btnDelete As Button
    Friend WithEvents ChkAISJson As CheckBox
    Friend WithEvents chkHP As CheckBox
End Class
