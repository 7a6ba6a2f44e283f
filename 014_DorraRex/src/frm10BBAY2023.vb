' Declares the controls and form-level state of a Windows Forms form named frm10BBAY2023: a tab
' control, text boxes, combo boxes, masked date boxes, check boxes, labels, a fill button, two
' tool-strip menu items and three FarPoint Spread grids, each paired with a sheet view. The
' DesignerGenerated attribute marks the class as maintained by the Windows Forms designer, and
' Partial lets other declarations of the same class add members and logic to it. Every control
' field is declared Friend WithEvents, so methods in the class can bind to its events with Handles
' clauses. The private fields at the end are the only state here that is not a control.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm10BBAY2023
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' A WithEvents field re-wires its Handles-bound handlers whenever it is reassigned: the old
    ''' item is detached and the new one attached. Replacing one of these menu items at run time
    ''' therefore moves its Click handling with it, whereas setting the field to Nothing leaves no
    ''' handler attached.
    ''' </summary>
    Friend WithEvents sprDeleteRow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sprAddRow As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The tab control is declared alone. The other controls are declared at class level whether or
    ''' not they sit on a tab page, so code can reach them without going through TabControl1.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents txtTotalAD23xvi As System.Windows.Forms.TextBox
    Friend WithEvents chk10a As System.Windows.Forms.CheckBox
    Friend WithEvents chk9 As System.Windows.Forms.CheckBox
    Friend WithEvents chk41 As System.Windows.Forms.CheckBox
    Friend WithEvents lblAY As System.Windows.Forms.Label
    Friend WithEvents Label299 As System.Windows.Forms.Label
    Friend WithEvents cboautofillmyour1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label298 As System.Windows.Forms.Label
    Friend WithEvents cboautofillmyour As System.Windows.Forms.ComboBox
    Friend WithEvents Label302 As System.Windows.Forms.Label
    Friend WithEvents cbomeusautofill As System.Windows.Forms.ComboBox
    Friend WithEvents Label301 As System.Windows.Forms.Label
    Friend WithEvents cboautofillmyour31 As System.Windows.Forms.ComboBox
    Friend WithEvents Label300 As System.Windows.Forms.Label
    Friend WithEvents cboautofillmyour3 As System.Windows.Forms.ComboBox
    Friend WithEvents cboname As System.Windows.Forms.ComboBox
    Friend WithEvents cbootherAdd As System.Windows.Forms.ComboBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    ''' <summary>
    ''' The Text of a MaskedTextBox can include literal and prompt characters, depending on its
    ''' TextMaskFormat setting. Any code that parses a date from these boxes must allow for that
    ''' format.
    ''' </summary>
    Friend WithEvents mskdatebookc As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mskdatabookb As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label303 As System.Windows.Forms.Label
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents cbobookState As System.Windows.Forms.ComboBox
    Friend WithEvents cbobookcountry As System.Windows.Forms.ComboBox
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents txtbookDistrict As System.Windows.Forms.TextBox
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents txtbookArea As System.Windows.Forms.TextBox
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents txtbookPost As System.Windows.Forms.TextBox
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents txtbookPin As System.Windows.Forms.TextBox
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents txtbookroad As System.Windows.Forms.TextBox
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents txtbookflat As System.Windows.Forms.TextBox
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents cbobook11ii As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents cbobook11i As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents mskdate10iv As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtVC14 As System.Windows.Forms.TextBox
    Friend WithEvents txtTotaVC22 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtVC21 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtTotalVC20 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtVC19 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtVC18 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtVC17 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtVC16 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtAI23vi As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtAI23v As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtTotalAI23iv As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label249 As System.Windows.Forms.Label
    Friend WithEvents Label248 As System.Windows.Forms.Label
    Friend WithEvents txt30f As System.Windows.Forms.TextBox
    Friend WithEvents txt30d As System.Windows.Forms.TextBox
    Friend WithEvents txt30c As System.Windows.Forms.TextBox
    Friend WithEvents txt30b As System.Windows.Forms.TextBox
    Friend WithEvents txt30a As System.Windows.Forms.TextBox
    Friend WithEvents txt30 As System.Windows.Forms.TextBox
    Friend WithEvents cbo30f As System.Windows.Forms.ComboBox
    Friend WithEvents Label244 As System.Windows.Forms.Label
    Friend WithEvents cbo30d As System.Windows.Forms.ComboBox
    Friend WithEvents Label245 As System.Windows.Forms.Label
    Friend WithEvents cbo30c As System.Windows.Forms.ComboBox
    Friend WithEvents Label246 As System.Windows.Forms.Label
    Friend WithEvents cbo30b As System.Windows.Forms.ComboBox
    Friend WithEvents Label247 As System.Windows.Forms.Label
    Friend WithEvents cbo30a As System.Windows.Forms.ComboBox
    Friend WithEvents cbo30 As System.Windows.Forms.ComboBox
    Friend WithEvents Label250 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents cbo32 As System.Windows.Forms.ComboBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents chkintTDS As System.Windows.Forms.CheckBox
    Friend WithEvents chkStateTDS As System.Windows.Forms.CheckBox
    Friend WithEvents chktds As System.Windows.Forms.CheckBox
    Friend WithEvents Label284 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each FpSpread grid is declared together with a SheetView field named after it with a _Sheet1
    ''' suffix. Cell data is reached through the sheet view, so the two fields of a pair must refer
    ''' to the same grid.
    ''' </summary>
    Friend WithEvents sprSchInterestTDSTCS As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchInterestTDSTCS_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label283 As System.Windows.Forms.Label
    Friend WithEvents sprStateTDSTCS As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprStateTDSTCS_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label282 As System.Windows.Forms.Label
    Friend WithEvents sprSchTDSTCS As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchTDSTCS_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents cbo32C As System.Windows.Forms.ComboBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboReturnType As System.Windows.Forms.ComboBox
    Friend WithEvents txtIPAdd As System.Windows.Forms.TextBox
    Friend WithEvents cbodistrict As System.Windows.Forms.ComboBox
    Friend WithEvents cboarea As System.Windows.Forms.ComboBox
    Friend WithEvents cbopostoffice As System.Windows.Forms.ComboBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents txtstate As System.Windows.Forms.TextBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents txtbookstate As System.Windows.Forms.TextBox
    Friend WithEvents cbobookdistrict As System.Windows.Forms.ComboBox
    Friend WithEvents cbobooklocality As System.Windows.Forms.ComboBox
    Friend WithEvents cbobookPost As System.Windows.Forms.ComboBox
    Friend WithEvents cbodatebookc As System.Windows.Forms.ComboBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents btnFillData As System.Windows.Forms.Button
    Friend WithEvents lblClearAddress As System.Windows.Forms.Label

    ''' <summary>
    ''' Dim at class level declares a Private field. Until assigned, blnSave is False.
    ''' </summary>
    Dim blnSave As Boolean
    ''' <summary>
    ''' Until assigned, strPAN holds Nothing. Code reading it must check for that before calling
    ''' string members on it.
    ''' </summary>
    Dim strPAN As String
    ''' <summary>
    ''' The DataTable starts as Nothing, and no instance is created in this declaration. Code must
    ''' assign a table before reading rows or columns from dt.
    ''' </summary>
    Dim dt As DataTable
    ''' <summary>
    ''' Like strPAN, strSavedFile starts as Nothing until code assigns it.
    ''' </summary>
    Dim strSavedFile As String
#Disable Warning IDE0044 ' Add readonly modifier
    Dim i As Integer
#Enable Warning IDE0044 ' Add readonly modifier
    ''' <summary>
    ''' host_name and ip_address are plain Private strings that start as Nothing. Nothing in these
    ''' declarations ties them to txtIPAdd, so any link between them is made only by whatever code
    ''' assigns them.
    ''' </summary>
    Dim host_name As String
    Dim ip_address As String

End Class
