' Designer-generated partial Windows Forms class holding the designer's component container and
' one form-level Boolean flag.
Imports System.Math

Imports System.Threading.Thread
Imports System.ComponentModel


Imports OpenQA.Selenium
Imports Newtonsoft.Json
Imports OpenQA.Selenium.Interactions
Imports Newtonsoft.Json.Linq

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmITR_U
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' As a form-level field it starts False and keeps its value between calls to the form's
    ''' methods.
    ''' </summary>
    Dim blnInt234B As Boolean
End Class
