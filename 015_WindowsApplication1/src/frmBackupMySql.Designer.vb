<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBackupMySql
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBackupMySql))
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnBackupPathOK = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.btnBackUp = New System.Windows.Forms.Button
        Me.txtBNackUpPath = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.cboAMPM = New System.Windows.Forms.ComboBox
        Me.mskTime = New System.Windows.Forms.MaskedTextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.btnChangeBackUpPath = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(21, 21)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(523, 17)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Note : Close TaxPro IT  Software before Backup / Restore of database."
        '
        'btnBackupPathOK
        '
        Me.btnBackupPathOK.BackColor = System.Drawing.Color.Transparent
        Me.btnBackupPathOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBackupPathOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBackupPathOK.ForeColor = System.Drawing.Color.Black
        Me.btnBackupPathOK.Location = New System.Drawing.Point(311, 106)
        Me.btnBackupPathOK.Margin = New System.Windows.Forms.Padding(4)
        Me.btnBackupPathOK.Name = "btnBackupPathOK"
        Me.btnBackupPathOK.Size = New System.Drawing.Size(108, 31)
        Me.btnBackupPathOK.TabIndex = 12
        Me.btnBackupPathOK.Text = "&Ok"
        Me.btnBackupPathOK.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(12, 31)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(689, 46)
        Me.Label10.TabIndex = 11
        Me.Label10.Text = "It will create the database backup file on the Path specified , from which you c" & _
            "an restore your databse as needed.Please specify the Path on which the Server is " & _
            "present."
        '
        'btnBackUp
        '
        Me.btnBackUp.BackColor = System.Drawing.Color.Transparent
        Me.btnBackUp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBackUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBackUp.ForeColor = System.Drawing.Color.Black
        Me.btnBackUp.Location = New System.Drawing.Point(431, 106)
        Me.btnBackUp.Margin = New System.Windows.Forms.Padding(4)
        Me.btnBackUp.Name = "btnBackUp"
        Me.btnBackUp.Size = New System.Drawing.Size(104, 31)
        Me.btnBackUp.TabIndex = 10
        Me.btnBackUp.Text = "&BackUp"
        Me.btnBackUp.UseVisualStyleBackColor = False
        '
        'txtBNackUpPath
        '
        Me.txtBNackUpPath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBNackUpPath.Location = New System.Drawing.Point(220, 79)
        Me.txtBNackUpPath.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBNackUpPath.Name = "txtBNackUpPath"
        Me.txtBNackUpPath.Size = New System.Drawing.Size(403, 23)
        Me.txtBNackUpPath.TabIndex = 8
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(40, 79)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(159, 18)
        Me.Label11.TabIndex = 7
        Me.Label11.Text = "Backup Database Path"
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.Color.Transparent
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.ForeColor = System.Drawing.Color.Black
        Me.btnOK.Location = New System.Drawing.Point(431, 18)
        Me.btnOK.Margin = New System.Windows.Forms.Padding(4)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(104, 28)
        Me.btnOK.TabIndex = 11
        Me.btnOK.Text = "&Ok"
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'cboAMPM
        '
        Me.cboAMPM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAMPM.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboAMPM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAMPM.FormattingEnabled = True
        Me.cboAMPM.Items.AddRange(New Object() {"AM", "PM"})
        Me.cboAMPM.Location = New System.Drawing.Point(285, 21)
        Me.cboAMPM.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAMPM.Name = "cboAMPM"
        Me.cboAMPM.Size = New System.Drawing.Size(81, 25)
        Me.cboAMPM.TabIndex = 10
        '
        'mskTime
        '
        Me.mskTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskTime.Location = New System.Drawing.Point(220, 21)
        Me.mskTime.Margin = New System.Windows.Forms.Padding(4)
        Me.mskTime.Mask = "##:##"
        Me.mskTime.Name = "mskTime"
        Me.mskTime.Size = New System.Drawing.Size(61, 26)
        Me.mskTime.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(53, 25)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(95, 18)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Backup Time"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btnOK)
        Me.GroupBox4.Controls.Add(Me.cboAMPM)
        Me.GroupBox4.Controls.Add(Me.mskTime)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox4.Location = New System.Drawing.Point(13, 196)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Size = New System.Drawing.Size(709, 57)
        Me.GroupBox4.TabIndex = 15
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "2. Set Auto Backup Time"
        '
        'btnChangeBackUpPath
        '
        Me.btnChangeBackUpPath.BackColor = System.Drawing.Color.Transparent
        Me.btnChangeBackUpPath.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnChangeBackUpPath.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChangeBackUpPath.ForeColor = System.Drawing.Color.Black
        Me.btnChangeBackUpPath.Location = New System.Drawing.Point(628, 78)
        Me.btnChangeBackUpPath.Margin = New System.Windows.Forms.Padding(4)
        Me.btnChangeBackUpPath.Name = "btnChangeBackUpPath"
        Me.btnChangeBackUpPath.Size = New System.Drawing.Size(52, 31)
        Me.btnChangeBackUpPath.TabIndex = 9
        Me.btnChangeBackUpPath.Text = "...."
        Me.btnChangeBackUpPath.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.btnBackupPathOK)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.btnBackUp)
        Me.GroupBox1.Controls.Add(Me.btnChangeBackUpPath)
        Me.GroupBox1.Controls.Add(Me.txtBNackUpPath)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox1.Location = New System.Drawing.Point(13, 44)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(709, 146)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "1. Backup Database"
        '
        'frmBackupMySql
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(752, 287)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmBackupMySql"
        Me.Text = "TaxPro IT MySql Backup Setting"
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnBackupPathOK As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnBackUp As System.Windows.Forms.Button
    Friend WithEvents txtBNackUpPath As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents cboAMPM As System.Windows.Forms.ComboBox
    Friend WithEvents mskTime As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents btnChangeBackUpPath As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
End Class
