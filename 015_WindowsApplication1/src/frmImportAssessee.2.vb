' Prepares the assessee import form when it opens: it styles the panels and buttons through shared
' helpers, reads the database folder from the registry, hides the old-data button when assessees
' are already stored, copies the group list from the assessee index form, and starts in XML mode.
' Alt+C closes the form.
Imports Newtonsoft.Json
Imports System.Net.Mail
Imports System.Data.OleDb
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Firefox
Imports OpenQA.Selenium.Chrome
Imports OpenQA.Selenium.Support.UI
Imports BriteRexAPI21
Imports BriteRex.API21
Imports BriteRex.API21.INCOME_TAX_API22
Imports RestSharp
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Math
Imports System.Runtime.Serialization.Formatters.Binary

Partial Public Class frmImportAssessee
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region
    ''' <summary>
    ''' Called first from the Load handler, so the listed panels and buttons get their starting look
    ''' before the rest of the setup runs.
    ''' </summary>
    Private Sub DefaultSetting()
        TextBackColor(Me.pnlDataBase)
        TextBackColor(Me.pnlXML)
        TextBackColor(Me.Panel3)
        MouseLeaveEvent(Me.btnOldData)
        MouseLeaveEvent(Me.btnBrowse)
        MouseLeaveEvent(Me.btnCancle)
        MouseLeaveEvent(Me.btnSelectedAssessee)
        MouseLeaveEvent(Me.btnOK)
        MouseLeaveEvent(Me.btnImportLicense)
        MouseLeaveEvent(Me.btnUpdateAssessee)
        MouseLeaveEvent(Me.btnUpdateBank)
        MouseLeaveEvent(Me.btnAuditor)
        MouseLeaveEvent(Me.btnImportFromIter)
        MouseLeaveEvent(Me.btnAuth)
    End Sub

    ''' <summary>
    ''' Only Alt together with C closes the form; C alone or any other key combination does nothing
    ''' here.
    ''' </summary>
    Private Sub frmImportAssessee_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Alt = True Then
            If e.KeyCode = System.Windows.Forms.Keys.C Then
                Me.Close()
            End If
        End If
    End Sub

    Private Sub frmImportAssessee_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call DefaultSetting()
        Dim installationMode As Boolean
        ' Only the exact registry value "Client" switches to client mode; any other value leaves
        ' installationMode False.
        If GetKeyValue("Software\Chartered Information System\TaxPro IT", "IT Installation") = "Client" Then
            installationMode = True
        End If
        ' Client installs use the server database path and others use the local path, each with a
        ' trailing backslash so file names can be joined directly.
        If installationMode = True Then
            Me.txtFolder.Text = GetKeyValue("Software\Chartered Information System\Shared", "TPDBPathServer") & "\"
        Else
            Me.txtFolder.Text = GetKeyValue("Software\Chartered Information System\Shared", "TPDBPath") & "\"
        End If
        StrSql = "Select count(*) from AssesseeInfo"
        ' Val turns the count into a number, so one or more stored assessees hides the old-data
        ' button.
        If Val(Connect.GetSqlvalue(StrSql, Nothing).ToString) >= 1 Then
            Me.btnOldData.Visible = False
        End If
        ' Copies the group names as strings, so this list matches the index form's list at load
        ' time.
        For i As Int16 = 0 To frmAssesseeIndex.cboGroup.Items.Count - 1
            cboGroup.Items.Add(frmAssesseeIndex.cboGroup.Items(i).ToString)
        Next
        ' Starts in XML mode with the database panel hidden.
        rdoXML.Checked = True
        pnlDataBase.Visible = False
    End Sub


End Class
