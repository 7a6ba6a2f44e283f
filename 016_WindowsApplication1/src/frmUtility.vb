' Wraps a web tax portal in a window: a top strip holds a text box, two buttons (the
' refund-register one hidden at start), a label and a Close label, while a WebBrowser fills the
' rest. The public Boolean flags are open fields for other code to set and read. On closing, the
' form asks the browser for the portal's logout page, tagged with strID, before disposing it.
' Escape is routed to the Close label's click handler.
Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmUtility
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each flag is a plain public field with no logic of its own here, and starts as False.
    ''' </summary>
    Public blnForgetPassword As Boolean
    Public blnLogin As Boolean
    Public blnDITProfile As Boolean
    Public blnCashTransation As Boolean
    Public blnForm10E As Boolean
    Public blnAadhar As Boolean
    Public blneRILogin As Boolean
    Public blnAckSelected As Boolean
    Public blnAckAll As Boolean
    Public blnAddAssessee As Boolean
    Public blnName As Boolean
    Public blnApproveAudit As Boolean
    Public blnRefundstatus As Boolean
    Public blnUploadRectification As Boolean
    Public blnDemand As Boolean
    Public blnTaxCredit As Boolean
    Public blnITRParticulars As Boolean
    Public blnReceiptStatus As Boolean
    Public bln26ASPDF As Boolean
    Public blnRectification As Boolean
    Public blnMyAccount As Boolean
    Public blnQuestion As Boolean
    Public blnRegPan As Boolean
    Public blnPAN As Boolean
    Public blnTan As Boolean
    Public blnPanName As Boolean
    Public blnLoginDash As Boolean
    Public blnCheckRefund As Boolean
    Public blnReturnImport As Boolean
    Public bln26ASImport As Boolean
    Public bln26ASText As Boolean
    Public blnCheckRefundLoop As Boolean

    ''' <summary>
    ''' Wininet call that removes one URL's entry from the cache, taking the URL as an ANSI string
    ''' through the A alias.
    ''' </summary>
    Private Declare Function DeleteUrlCacheEntry Lib "Wininet.dll" Alias "DeleteUrlCacheEntryA" (ByVal lpszUrlName As String) As Long

    ''' <summary>
    ''' Session ID appended to the logout address when the form closes.
    ''' </summary>
    Private strID As String
    Private intY As Short = 1

    Public Sub New()
        InitializeComponent()
    End Sub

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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.btnPANDOB = New System.Windows.Forms.Button()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblClose = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.TextBox1)
        Me.Panel1.Controls.Add(Me.btnPANDOB)
        Me.Panel1.Controls.Add(Me.btnUpdate)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.lblClose)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1113, 39)
        Me.Panel1.TabIndex = 0
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(4, 7)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(651, 22)
        Me.TextBox1.TabIndex = 10
        '
        'btnPANDOB
        '
        Me.btnPANDOB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPANDOB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPANDOB.Location = New System.Drawing.Point(229, 6)
        Me.btnPANDOB.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnPANDOB.Name = "btnPANDOB"
        Me.btnPANDOB.Size = New System.Drawing.Size(241, 25)
        Me.btnPANDOB.TabIndex = 13
        Me.btnPANDOB.Text = "&Fill PAN, DOB, Password"
        Me.ToolTip1.SetToolTip(Me.btnPANDOB, "Fill PAN, DOB and Password")
        Me.btnPANDOB.UseVisualStyleBackColor = True
        '
        'btnUpdate
        '
        Me.btnUpdate.BackColor = System.Drawing.Color.MediumPurple
        Me.btnUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdate.Location = New System.Drawing.Point(663, 4)
        Me.btnUpdate.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(256, 31)
        Me.btnUpdate.TabIndex = 12
        Me.btnUpdate.Text = "&Update Refund Register"
        Me.btnUpdate.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.btnUpdate, "Click here to Save Date and Refund Status in Refund Register.")
        Me.btnUpdate.UseVisualStyleBackColor = False
        Me.btnUpdate.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(73, 11)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 17)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Label1"
        '
        'lblClose
        '
        Me.lblClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblClose.Location = New System.Drawing.Point(1028, 1)
        Me.lblClose.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblClose.Name = "lblClose"
        Me.lblClose.Size = New System.Drawing.Size(72, 34)
        Me.lblClose.TabIndex = 9
        Me.lblClose.Text = "&Close"
        Me.lblClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.WebBrowser1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 39)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1113, 586)
        Me.Panel2.TabIndex = 1
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(27, 25)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(1113, 586)
        Me.WebBrowser1.TabIndex = 0
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'frmUtility
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1113, 625)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "frmUtility"
        Me.Text = "TaxPro-Utility"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblClose As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnPANDOB As System.Windows.Forms.Button
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser

    ''' <summary>
    ''' Logout is requested before Dispose because a disposed browser can no longer navigate, and
    ''' the form closes either way.
    ''' </summary>
    Private Sub frmUtility_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        WebBrowser1.Navigate("https://portal.incometaxindiaefiling.gov.in/e-Filing/Logout.html?ID=" & strID)
        WebBrowser1.Dispose()
    End Sub
    ''' <summary>
    ''' KeyPreview is on, so the form sees Escape even while the text box has focus; Nothing is
    ''' passed for both handler arguments.
    ''' </summary>
    Private Sub frmUtility_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Escape Then
            lblClose_Click(Nothing, Nothing)
        End If
    End Sub
End Class
