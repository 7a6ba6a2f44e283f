' Declares the controls of an options form as fields: check boxes, text boxes with their labels,
' buttons, a picture box and a link label, plus two class-level strings. WithEvents lets any
' method of the class handle these controls' events through a Handles clause.
Imports PrideTor

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmOptions
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes each control reachable from any code in the same assembly, not only from this
    ''' form. Assigning a new control to a WithEvents field moves its Handles-bound handlers from
    ''' the old control to the new one.
    ''' </summary>
    Friend WithEvents chkHPTenant As System.Windows.Forms.CheckBox
    Friend WithEvents btnDueDateNotification As System.Windows.Forms.Button
    Friend WithEvents chkChrome As System.Windows.Forms.CheckBox
    Friend WithEvents chkSalAllow As System.Windows.Forms.CheckBox
    Friend WithEvents txtSTTitle As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents chkHeaderApp As System.Windows.Forms.CheckBox
    Friend WithEvents picEmail As System.Windows.Forms.PictureBox
    Friend WithEvents chkGSTDtls As System.Windows.Forms.CheckBox
    Friend WithEvents chkMulInstance As System.Windows.Forms.CheckBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtXMLFolder As System.Windows.Forms.TextBox
    Friend WithEvents btnExploreFol As System.Windows.Forms.Button
    ''' <summary>
    ''' Being a LinkLabel, this control raises LinkClicked in addition to Click.
    ''' </summary>
    Friend WithEvents lblChromeDriver As System.Windows.Forms.LinkLabel
    Friend WithEvents chkLoginName As System.Windows.Forms.CheckBox
    Friend WithEvents chkDoNotShowMessage As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowSlabRate As System.Windows.Forms.CheckBox
    Friend WithEvents chkGSTinDetails As System.Windows.Forms.CheckBox
    Friend WithEvents chkNewTaxRegime As System.Windows.Forms.CheckBox
    Friend WithEvents txtWAProBaseURL As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents chkAuditStatus As System.Windows.Forms.CheckBox
    Friend WithEvents chkDonotShowRetFileDtls As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowSurchargeCalc As System.Windows.Forms.CheckBox
    Friend WithEvents txtNameofCounsel As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents chkNotSetNewTaxRegime As System.Windows.Forms.CheckBox
    Friend WithEvents chkDoNotShowVer As System.Windows.Forms.CheckBox
    Friend WithEvents chkPDFFormat As System.Windows.Forms.CheckBox
    Friend WithEvents ChkRebate87A As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' CheckBox1 is declared exactly like the other check boxes and is reached only by this name.
    ''' </summary>
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOpenSOIWordPDF As System.Windows.Forms.CheckBox
    Friend WithEvents ChkLTCGTax As System.Windows.Forms.CheckBox
    Friend WithEvents ChkSTCGAPP As System.Windows.Forms.CheckBox
    Friend WithEvents chkDoNotCalSCforDTAA As System.Windows.Forms.CheckBox
    Friend WithEvents chkLoginIssue As System.Windows.Forms.CheckBox
    Friend WithEvents chkReCal234C As System.Windows.Forms.CheckBox
    Friend WithEvents chk234CReport As System.Windows.Forms.CheckBox
    Friend WithEvents chkAOPSC As System.Windows.Forms.CheckBox
    Friend WithEvents ChkRef89 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Dim at class level declares Private instance fields, so each open form keeps its own Key and
    ''' KeyValue. Both start as Nothing until code assigns them.
    ''' </summary>
    Dim Key As String, KeyValue As String

End Class
