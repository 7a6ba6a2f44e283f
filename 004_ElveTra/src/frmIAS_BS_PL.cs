/*
 * Declares the designer-managed half of a Windows Forms form: its panels, buttons, tab control,
 * group box, labels, text boxes and four FarPoint Spread grids, each grid paired with its
 * SheetView. The constructor hooks the Load handler and then calls InitializeComponent to build
 * the controls. Dispose releases the designer's component container before the base form tears
 * down its window and child controls. The last four fields hold form-level state: a string, a row
 * and column number, and a public reference to a SheetView.
 */
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class frmIAS_BS_PL : System.Windows.Forms.Form
    {
        // Form overrides dispose to clean up the component list.
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            // The try/finally makes sure base.Dispose still runs if disposing the component
            // container throws.
            try
            {
                // The container is released only on an explicit Dispose, where disposing is true,
                // not from finalization. The null check covers a form whose designer never created
                // a container.
                if (disposing && components != null)
                    components.Dispose();
            }
            finally
            {
                // Base disposal runs on every path and frees the window handle and the child
                // controls.
                base.Dispose(disposing);
            }
        }

        /// <summary>
        /// Holds the non-visual components the designer creates. It stays null when there are none,
        /// which the check in Dispose allows for.
        /// </summary>
        private System.ComponentModel.IContainer components;

        /// <summary>
        /// The attribute names the property through which this backing field is reached. Every
        /// underscored control field below follows the same pattern.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("Panel1")]
        private System.Windows.Forms.Panel _Panel1;

        [System.Runtime.CompilerServices.AccessedThroughProperty("btnSaveBS")]
        private System.Windows.Forms.Button _btnSaveBS;

        [System.Runtime.CompilerServices.AccessedThroughProperty("btnDeleteBS")]
        private System.Windows.Forms.Button _btnDeleteBS;

        [System.Runtime.CompilerServices.AccessedThroughProperty("pnlBS")]
        private System.Windows.Forms.Panel _pnlBS;

        [System.Runtime.CompilerServices.AccessedThroughProperty("pnlPL")]
        private System.Windows.Forms.Panel _pnlPL;
        [System.Runtime.CompilerServices.AccessedThroughProperty("btnSavePL")]
        private System.Windows.Forms.Button _btnSavePL;

        [System.Runtime.CompilerServices.AccessedThroughProperty("btnDeletePL")]
        private System.Windows.Forms.Button _btnDeletePL;
        /// <summary>
        /// This grid's sheet is held separately in the following field. The other three grids are
        /// paired with their sheets the same way.
        /// </summary>
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprPLComp")]
        private FarPoint.Win.Spread.FpSpread _sprPLComp;

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprPLComp_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprPLComp_Sheet1;
        [System.Runtime.CompilerServices.AccessedThroughProperty("TabControl1")]
        private System.Windows.Forms.TabControl _TabControl1;

        [System.Runtime.CompilerServices.AccessedThroughProperty("TabPage1")]
        private System.Windows.Forms.TabPage _TabPage1;

        [System.Runtime.CompilerServices.AccessedThroughProperty("TabPage2")]
        private System.Windows.Forms.TabPage _TabPage2;
        [System.Runtime.CompilerServices.AccessedThroughProperty("grbBSDetail")]
        private System.Windows.Forms.GroupBox _grbBSDetail;

        [System.Runtime.CompilerServices.AccessedThroughProperty("btnSave")]
        private System.Windows.Forms.Button _btnSave;

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtBSTotal")]
        private System.Windows.Forms.TextBox _txtBSTotal;

        [System.Runtime.CompilerServices.AccessedThroughProperty("btnClose")]
        private System.Windows.Forms.Button _btnClose;

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprBSDetails")]
        private FarPoint.Win.Spread.FpSpread _sprBSDetails;

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprBSDetails_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprBSDetails_Sheet1;

        [System.Runtime.CompilerServices.AccessedThroughProperty("lblHD")]
        private System.Windows.Forms.Label _lblHD;

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprBSAsset")]
        private FarPoint.Win.Spread.FpSpread _sprBSAsset;

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprBSAsset_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprBSAsset_Sheet1;

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprBSLiability")]
        private FarPoint.Win.Spread.FpSpread _sprBSLiability;

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprBSLiability_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprBSLiability_Sheet1;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label1")]
        private System.Windows.Forms.Label _Label1;

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtTotalAssets")]
        private System.Windows.Forms.TextBox _txtTotalAssets;

        public frmIAS_BS_PL()
        {
            // The handler is attached before InitializeComponent, but Load fires only when the
            // form is first shown. By then every control field has been created.
            Load += frmIAS_BS_PL_Load;
            InitializeComponent();
        }

        private string strDetailsAcType;
        /// <summary>
        /// Stored as short, so the row number cannot go above 32767. The same limit holds for the
        /// column number.
        /// </summary>
        private short intDetailRowNo;
        private short intDetailColNo;
        /// <summary>
        /// This field is public and stays null until some code assigns a sheet to it.
        /// </summary>
        public SheetView sprActiveSheet;
    }
}
