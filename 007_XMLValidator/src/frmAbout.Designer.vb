<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents labTitle As System.Windows.Forms.Label
    Friend WithEvents labVersion As System.Windows.Forms.Label
    Friend WithEvents labDescription As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents butOk As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lnklabPeldeDorWeb As System.Windows.Forms.LinkLabel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAbout))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.labTitle = New System.Windows.Forms.Label
        Me.labVersion = New System.Windows.Forms.Label
        Me.labDescription = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.butOk = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lnklabPeldeDorWeb = New System.Windows.Forms.LinkLabel
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(11, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(33, 37)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'labTitle
        '
        Me.labTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTitle.Location = New System.Drawing.Point(48, 0)
        Me.labTitle.Name = "labTitle"
        Me.labTitle.Size = New System.Drawing.Size(412, 36)
        Me.labTitle.TabIndex = 1
        Me.labTitle.Text = "TaxPro e-Return XML Validator"
        '
        'labVersion
        '
        Me.labVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labVersion.Location = New System.Drawing.Point(48, 40)
        Me.labVersion.Name = "labVersion"
        Me.labVersion.Size = New System.Drawing.Size(379, 15)
        Me.labVersion.TabIndex = 2
        Me.labVersion.Text = "Version"
        '
        'labDescription
        '
        Me.labDescription.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labDescription.Location = New System.Drawing.Point(48, 56)
        Me.labDescription.Name = "labDescription"
        Me.labDescription.Size = New System.Drawing.Size(380, 97)
        Me.labDescription.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(5, 184)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(352, 40)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Disclaimer: The developer or distruibutor of this software assumes no responsibil" & _
            "ity or liability for any errors or inaccuracies and losses or damages caused due" & _
            " to that."
        '
        'butOk
        '
        Me.butOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butOk.Location = New System.Drawing.Point(368, 192)
        Me.butOk.Name = "butOk"
        Me.butOk.Size = New System.Drawing.Size(87, 26)
        Me.butOk.TabIndex = 0
        Me.butOk.Text = "&OK"
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(2, 176)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(465, 3)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        '
        'lnklabPeldeDorWeb
        '
        Me.lnklabPeldeDorWeb.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklabPeldeDorWeb.LinkArea = New System.Windows.Forms.LinkArea(0, 0)
        Me.lnklabPeldeDorWeb.Location = New System.Drawing.Point(48, 153)
        Me.lnklabPeldeDorWeb.Name = "lnklabPeldeDorWeb"
        Me.lnklabPeldeDorWeb.Size = New System.Drawing.Size(337, 19)
        Me.lnklabPeldeDorWeb.TabIndex = 1
        Me.lnklabPeldeDorWeb.Text = "visit www.taxsoftco.example to download other Taxation Freeware"
        Me.lnklabPeldeDorWeb.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmAbout
        '
        Me.AcceptButton = Me.butOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(469, 229)
        Me.Controls.Add(Me.lnklabPeldeDorWeb)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.butOk)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.labDescription)
        Me.Controls.Add(Me.labVersion)
        Me.Controls.Add(Me.labTitle)
        Me.Controls.Add(Me.PictureBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbout"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "About TaxPro XML Validator"
        Me.ResumeLayout(False)

    End Sub

End Class
