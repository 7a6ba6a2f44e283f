using System.Collections.Generic;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    [DesignerGenerated()]
    public partial class frmComputationDetails : System.Windows.Forms.Form
    {

        // Form overrides dispose to clean up the component list.
        [DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            try
            {
                if (disposing && components is not null)
                {
                    components.Dispose();
                }
            }
            finally
            {
                base.Dispose(disposing);
            }
        }

        // Required by the Windows Form Designer

        private System.ComponentModel.IContainer components;

        // NOTE: The following procedure is required by the Windows Form Designer
        // It can be modified using the Windows Form Designer.  
        // Do not modify it using the code editor.
        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
            components = new System.ComponentModel.Container();
            var _Color379 = new FarPoint.Win.Spread.NamedStyle("Color379", "DataAreaDefault");
            var _Text575 = new FarPoint.Win.Spread.NamedStyle("Text575", "DataAreaDefault");
            var _Text575_1 = new FarPoint.Win.Spread.CellType.TextCellType();
            var _Text699 = new FarPoint.Win.Spread.NamedStyle("Text699");
            var _Text699_1 = new FarPoint.Win.Spread.CellType.TextCellType();
            var _Mask750 = new FarPoint.Win.Spread.NamedStyle("Mask750");
            var _Mask750_1 = new FarPoint.Win.Spread.CellType.MaskCellType();
            var _ComboEx796 = new FarPoint.Win.Spread.NamedStyle("ComboEx796");
            var _ComboEx796_1 = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
            var _Percent883 = new FarPoint.Win.Spread.NamedStyle("Percent883");
            var _Percent883_1 = new FarPoint.Win.Spread.CellType.PercentCellType();
            var _Number955 = new FarPoint.Win.Spread.NamedStyle("Number955");
            var _Number955_1 = new FarPoint.Win.Spread.CellType.NumberCellType();
            var _TextTipAppearance1 = new FarPoint.Win.Spread.TipAppearance();
            var _Text575_2 = new FarPoint.Win.Spread.CellType.TextCellType();
            var _Number955_2 = new FarPoint.Win.Spread.CellType.NumberCellType();
            var _Number955_3 = new FarPoint.Win.Spread.CellType.NumberCellType();
            this.sprComputationReport = new FarPoint.Win.Spread.FpSpread();
            this.sprComputationReport_Sheet1 = new FarPoint.Win.Spread.SheetView();
            this.ToolTip1 = new System.Windows.Forms.ToolTip(this.components);
            this.Panel1 = new System.Windows.Forms.Panel();
            this.btnPreview = new System.Windows.Forms.Button();
            this.lblName = new System.Windows.Forms.Label();
            this.btnClose = new System.Windows.Forms.Button();
            this.lblOthMsg = new System.Windows.Forms.Label();
            ((System.ComponentModel.ISupportInitialize)this.sprComputationReport).BeginInit();
            ((System.ComponentModel.ISupportInitialize)this.sprComputationReport_Sheet1).BeginInit();
            this.Panel1.SuspendLayout();
            this.SuspendLayout();
            // 
            // sprComputationReport
            // 
            this.sprComputationReport.About = "3.0.2004.2005";
            this.sprComputationReport.AccessibleDescription = "sprComputationReport, Sheet1, Row 0, Column 0, ";
            this.sprComputationReport.BackColor = Color.Transparent;
            this.sprComputationReport.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.sprComputationReport.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders;
            this.sprComputationReport.EditModeReplace = true;
            this.sprComputationReport.Font = new Font("Microsoft Sans Serif", 9.0f, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.sprComputationReport.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded;
            this.sprComputationReport.Location = new Point(4, 59);
            this.sprComputationReport.Margin = new Padding(4);
            this.sprComputationReport.Name = "sprComputationReport";
            _Color379.Font = new Font("Microsoft Sans Serif", 8.0f);
            _Color379.Parent = "DataAreaDefault";
            _Text575_1.MaxLength = 60;
            _Text575.CellType = _Text575_1;
            _Text575.Font = new Font("Microsoft Sans Serif", 8.0f);
            _Text575.Parent = "DataAreaDefault";
            _Text699_1.MaxLength = 75;
            _Text699.CellType = _Text699_1;
            _Text699.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left;
            _Text699.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top;
            _Mask750_1.CustomMaskCharacters = new string[] { "", "", "", "", "", "", "", "", "", "" };
            _Mask750_1.Mask = "UUUUU####U";
            _Mask750.CellType = _Mask750_1;
            _Mask750.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left;
            _Mask750.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top;
            _ComboEx796_1.AutoSearch = FarPoint.Win.AutoSearch.None;
            _ComboEx796_1.ButtonAlign = FarPoint.Win.ButtonAlign.Right;
            _ComboEx796_1.Items = new string[] { "Y", "N" };
            _ComboEx796_1.MaxDrop = 6;
            _ComboEx796_1.MaxLength = 150;
            _ComboEx796.CellType = _ComboEx796_1;
            _ComboEx796.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left;
            _ComboEx796.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top;
            _Percent883_1.DecimalPlaces = 2;
            _Percent883_1.DecimalSeparator = ".";
            _Percent883_1.FixedPoint = true;
            _Percent883_1.MaximumValue = 9999.99d;
            _Percent883_1.MinimumValue = -9999.99d;
            _Percent883.CellType = _Percent883_1;
            _Percent883.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right;
            _Percent883.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top;
            _Number955_1.DecimalPlaces = 0;
            _Number955_1.DecimalSeparator = ".";
            _Number955_1.MaximumValue = 9.9999999999999E+13d;
            _Number955_1.MinimumValue = -9.9999999E+07d;
            _Number955_1.Separator = ",";
            _Number955_1.ShowSeparator = true;
            _Number955.CellType = _Number955_1;
            _Number955.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right;
            _Number955.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top;
            this.sprComputationReport.NamedStyles.AddRange(new FarPoint.Win.Spread.NamedStyle[] { _Color379, _Text575, _Text699, _Mask750, _ComboEx796, _Percent883, _Number955 });
            this.sprComputationReport.RetainSelectionBlock = false;
            this.sprComputationReport.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.sprComputationReport.Sheets.AddRange(new FarPoint.Win.Spread.SheetView[] { this.sprComputationReport_Sheet1 });
            this.sprComputationReport.Size = new Size(782, 662);
            this.sprComputationReport.TabIndex = 118;
            _TextTipAppearance1.BackColor = SystemColors.Info;
            _TextTipAppearance1.Font = new Font("Microsoft Sans Serif", 8.0f);
            _TextTipAppearance1.ForeColor = SystemColors.InfoText;
            this.sprComputationReport.TextTipAppearance = _TextTipAppearance1;
            this.sprComputationReport.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded;
            this.sprComputationReport.VisualStyles = FarPoint.Win.VisualStyles.Off;
            // 
            // sprComputationReport_Sheet1
            // 
            this.sprComputationReport_Sheet1.Reset();
            this.sprComputationReport_Sheet1.SheetName = "Sheet1";
            // Formulas and custom names must be loaded with R1C1 reference style
            this.sprComputationReport_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1;
            this.sprComputationReport_Sheet1.ColumnCount = 3;
            this.sprComputationReport_Sheet1.RowCount = 31;
            this.sprComputationReport_Sheet1.Cells.Get(0, 0).Value = "Income From Salary";
            this.sprComputationReport_Sheet1.Cells.Get(1, 0).Value = "Income From House Property";
            _Text575_2.MaxLength = 500;
            _Text575_2.Multiline = true;
            _Text575_2.WordWrap = true;
            this.sprComputationReport_Sheet1.Cells.Get(2, 0).CellType = _Text575_2;
            this.sprComputationReport_Sheet1.Cells.Get(2, 0).Value = "Profit and Gains From Business ";
            this.sprComputationReport_Sheet1.Cells.Get(3, 0).Value = "Profit and Gains From Speculative Business            ";
            this.sprComputationReport_Sheet1.Cells.Get(4, 0).Value = "Profit and Gains From Specified Business              ";
            this.sprComputationReport_Sheet1.Cells.Get(5, 0).Value = "STCG @ 15%";
            this.sprComputationReport_Sheet1.Cells.Get(6, 0).Value = "STCG @ 30%";
            this.sprComputationReport_Sheet1.Cells.Get(7, 0).Value = "STCG @ Applicable Rate";
            this.sprComputationReport_Sheet1.Cells.Get(8, 0).Value = "LTCG @ 10%";
            this.sprComputationReport_Sheet1.Cells.Get(9, 0).Value = "LTCG @ 20%";
            this.sprComputationReport_Sheet1.Cells.Get(10, 0).Value = "From Sources Other than From Owning Race Horses ";
            this.sprComputationReport_Sheet1.Cells.Get(11, 0).Value = "Income Chargable at Special Rate ";
            this.sprComputationReport_Sheet1.Cells.Get(12, 0).Value = "From Owning and Maintaining Race Horses ";
            this.sprComputationReport_Sheet1.Cells.Get(13, 0).Value = "Loss of Current Year Adjusted";
            this.sprComputationReport_Sheet1.Cells.Get(14, 0).Value = "Gross Total Income ";
            this.sprComputationReport_Sheet1.Cells.Get(15, 0).Value = "Income Chargeable to Tax at Special Rates";
            this.sprComputationReport_Sheet1.Cells.Get(16, 0).Value = "Total Deduction Under Chapter VIA";
            this.sprComputationReport_Sheet1.Cells.Get(17, 0).Value = "Total Income after Deductions";
            this.sprComputationReport_Sheet1.Cells.Get(18, 0).Value = "Agricultural Income";
            this.sprComputationReport_Sheet1.Cells.Get(19, 0).Value = "Aggregate Income";
            this.sprComputationReport_Sheet1.Cells.Get(20, 0).Value = "Losses in Current Year to be Carried Forward";
            this.sprComputationReport_Sheet1.Cells.Get(21, 0).Value = "Aggregate Income Tax Liability";
            this.sprComputationReport_Sheet1.Cells.Get(22, 0).Value = "Total TDS";
            this.sprComputationReport_Sheet1.Cells.Get(23, 0).Value = "Total TCS";
            this.sprComputationReport_Sheet1.Cells.Get(24, 0).Value = "Advance Tax";
            this.sprComputationReport_Sheet1.Cells.Get(25, 0).Value = "Self Assessment Tax";
            this.sprComputationReport_Sheet1.Cells.Get(26, 0).Value = "Total Tax Paid";
            this.sprComputationReport_Sheet1.Cells.Get(26, 1).Formula = "R[-4]C+R[-3]C+R[-2]C+R[-1]C";
            this.sprComputationReport_Sheet1.Cells.Get(26, 1).Value = 0.0;
            this.sprComputationReport_Sheet1.Cells.Get(27, 0).Value = "Tax Payable";
            this.sprComputationReport_Sheet1.Cells.Get(28, 0).Value = "Refund";
            this.sprComputationReport_Sheet1.Cells.Get(29, 0).ForeColor = Color.Blue;
            this.sprComputationReport_Sheet1.Cells.Get(29, 0).Value = "STCG @ 20% From AY 2025-26";
            this.sprComputationReport_Sheet1.Cells.Get(30, 0).ForeColor = Color.Blue;
            this.sprComputationReport_Sheet1.Cells.Get(30, 0).Value = "LTCG @12.5 % From AY 2025-26";
            this.sprComputationReport_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = new Font("Microsoft Sans Serif", 8.25f, FontStyle.Bold, GraphicsUnit.Point, ((byte)(0)));
            this.sprComputationReport_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Reporting Head";
            this.sprComputationReport_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = new Font("Microsoft Sans Serif", 8.25f, FontStyle.Bold, GraphicsUnit.Point, ((byte)(0)));
            this.sprComputationReport_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "As Per Computation";
            this.sprComputationReport_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = new Font("Microsoft Sans Serif", 8.25f, FontStyle.Bold, GraphicsUnit.Point, ((byte)(0)));
            this.sprComputationReport_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "As Per ITR";
            this.sprComputationReport_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending;
            this.sprComputationReport_Sheet1.ColumnHeader.DefaultStyle.BackColor = Color.Transparent;
            this.sprComputationReport_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault";
            this.sprComputationReport_Sheet1.ColumnHeader.Rows.Get(0).Height = 26.0f;
            this.sprComputationReport_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending;
            this.sprComputationReport_Sheet1.Columns.Get(0).BackColor = Color.Transparent;
            this.sprComputationReport_Sheet1.Columns.Get(0).Font = new Font("Microsoft Sans Serif", 8.25f, FontStyle.Bold, GraphicsUnit.Point, ((byte)(0)));
            this.sprComputationReport_Sheet1.Columns.Get(0).Label = "Reporting Head";
            this.sprComputationReport_Sheet1.Columns.Get(0).Locked = false;
            this.sprComputationReport_Sheet1.Columns.Get(0).Width = 270.0f;
            _Number955_2.DecimalPlaces = 0;
            _Number955_2.MaximumValue = 9.9999999999999E+13d;
            _Number955_2.MinimumValue = -9.9999999999999E+13d;
            _Number955_2.ShowSeparator = true;
            this.sprComputationReport_Sheet1.Columns.Get(1).CellType = _Number955_2;
            this.sprComputationReport_Sheet1.Columns.Get(1).Label = "As Per Computation";
            this.sprComputationReport_Sheet1.Columns.Get(1).Locked = true;
            this.sprComputationReport_Sheet1.Columns.Get(1).Width = 127.0f;
            _Number955_3.DecimalPlaces = 0;
            _Number955_3.MaximumValue = 9.9999999999999E+13d;
            _Number955_3.MinimumValue = -9.9999999999999E+13d;
            _Number955_3.ShowSeparator = true;
            this.sprComputationReport_Sheet1.Columns.Get(2).CellType = _Number955_3;
            this.sprComputationReport_Sheet1.Columns.Get(2).Label = "As Per ITR";
            this.sprComputationReport_Sheet1.Columns.Get(2).Locked = true;
            this.sprComputationReport_Sheet1.Columns.Get(2).Width = 127.0f;
            this.sprComputationReport_Sheet1.DefaultStyleName = "Text575";
            this.sprComputationReport_Sheet1.GrayAreaBackColor = Color.Transparent;
            this.sprComputationReport_Sheet1.RowHeader.Columns.Default.Resizable = true;
            this.sprComputationReport_Sheet1.RowHeader.Columns.Get(0).Width = 26.0f;
            this.sprComputationReport_Sheet1.RowHeader.DefaultStyle.BackColor = Color.Transparent;
            this.sprComputationReport_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault";
            this.sprComputationReport_Sheet1.Rows.Default.Height = 18.0f;
            this.sprComputationReport_Sheet1.Rows.Get(0).Height = 21.0f;
            this.sprComputationReport_Sheet1.Rows.Get(1).Height = 21.0f;
            this.sprComputationReport_Sheet1.Rows.Get(2).Height = 21.0f;
            this.sprComputationReport_Sheet1.Rows.Get(3).Height = 21.0f;
            this.sprComputationReport_Sheet1.Rows.Get(4).Height = 21.0f;
            this.sprComputationReport_Sheet1.Rows.Get(5).Height = 21.0f;
            this.sprComputationReport_Sheet1.Rows.Get(6).Height = 21.0f;
            this.sprComputationReport_Sheet1.Rows.Get(7).Height = 21.0f;
            this.sprComputationReport_Sheet1.Rows.Get(8).Height = 21.0f;
            this.sprComputationReport_Sheet1.Rows.Get(9).Height = 21.0f;
            this.sprComputationReport_Sheet1.Rows.Get(10).Height = 21.0f;
            this.sprComputationReport_Sheet1.Rows.Get(11).Height = 21.0f;
            this.sprComputationReport_Sheet1.Rows.Get(12).Height = 21.0f;
            this.sprComputationReport_Sheet1.Rows.Get(13).Height = 21.0f;
            this.sprComputationReport_Sheet1.Rows.Get(13).Visible = false;
            this.sprComputationReport_Sheet1.Rows.Get(14).Height = 21.0f;
            this.sprComputationReport_Sheet1.Rows.Get(14).Visible = false;
            this.sprComputationReport_Sheet1.Rows.Get(15).Height = 21.0f;
            this.sprComputationReport_Sheet1.Rows.Get(15).Visible = false;
            this.sprComputationReport_Sheet1.Rows.Get(16).Height = 21.0f;
            this.sprComputationReport_Sheet1.Rows.Get(17).Height = 21.0f;
            this.sprComputationReport_Sheet1.Rows.Get(18).Height = 21.0f;
            this.sprComputationReport_Sheet1.Rows.Get(19).Height = 21.0f;
            this.sprComputationReport_Sheet1.Rows.Get(20).Height = 21.0f;
            this.sprComputationReport_Sheet1.Rows.Get(21).Height = 21.0f;
            this.sprComputationReport_Sheet1.Rows.Get(22).Height = 21.0f;
            this.sprComputationReport_Sheet1.Rows.Get(23).Height = 21.0f;
            this.sprComputationReport_Sheet1.Rows.Get(24).Height = 21.0f;
            this.sprComputationReport_Sheet1.Rows.Get(25).Height = 21.0f;
            this.sprComputationReport_Sheet1.Rows.Get(26).Height = 21.0f;
            this.sprComputationReport_Sheet1.Rows.Get(27).Height = 21.0f;
            this.sprComputationReport_Sheet1.Rows.Get(28).Height = 21.0f;
            this.sprComputationReport_Sheet1.SheetCornerStyle.BackColor = Color.Transparent;
            this.sprComputationReport_Sheet1.SheetCornerStyle.Parent = "CornerDefault";
            this.sprComputationReport_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1;
            // 
            // Panel1
            // 
            this.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.Panel1.Controls.Add(this.btnPreview);
            this.Panel1.Controls.Add(this.lblName);
            this.Panel1.Controls.Add(this.btnClose);
            this.Panel1.Controls.Add(this.lblOthMsg);
            this.Panel1.Controls.Add(this.sprComputationReport);
            this.Panel1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.Panel1.Location = new Point(0, 0);
            this.Panel1.Margin = new Padding(4);
            this.Panel1.Name = "Panel1";
            this.Panel1.Size = new Size(1192, 826);
            this.Panel1.TabIndex = 125;
            // 
            // btnPreview
            // 
            this.btnPreview.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            this.btnPreview.Location = new Point(196, 12);
            this.btnPreview.Margin = new Padding(4);
            this.btnPreview.Name = "btnPreview";
            this.btnPreview.Size = new Size(100, 28);
            this.btnPreview.TabIndex = 128;
            this.btnPreview.Text = "&Print";
            this.btnPreview.UseVisualStyleBackColor = true;
            // 
            // lblName
            // 
            this.lblName.AutoSize = true;
            this.lblName.Location = new Point(445, 18);
            this.lblName.Margin = new Padding(4, 0, 4, 0);
            this.lblName.Name = "lblName";
            this.lblName.Size = new Size(51, 17);
            this.lblName.TabIndex = 126;
            this.lblName.Text = "Label1";
            this.lblName.Visible = false;
            // 
            // btnClose
            // 
            this.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            this.btnClose.Location = new Point(303, 12);
            this.btnClose.Margin = new Padding(4);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new Size(100, 28);
            this.btnClose.TabIndex = 127;
            this.btnClose.Text = "&Close";
            this.btnClose.UseVisualStyleBackColor = true;
            // 
            // lblOthMsg
            // 
            this.lblOthMsg.Font = new Font("Microsoft Sans Serif", 10.2f, FontStyle.Bold, GraphicsUnit.Point, ((byte)(0)));
            this.lblOthMsg.ForeColor = Color.Maroon;
            this.lblOthMsg.Location = new Point(794, 8);
            this.lblOthMsg.Margin = new Padding(4, 0, 4, 0);
            this.lblOthMsg.Name = "lblOthMsg";
            this.lblOthMsg.Size = new Size(381, 682);
            this.lblOthMsg.TabIndex = 125;
            // 
            // frmComputationDetails
            // 
            this.AutoScaleDimensions = new SizeF(8.0f, 16.0f);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new Size(1192, 826);
            this.Controls.Add(this.Panel1);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow;
            this.Margin = new Padding(4);
            this.Name = "frmComputationDetails";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Computation Details";
            ((System.ComponentModel.ISupportInitialize)this.sprComputationReport).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.sprComputationReport_Sheet1).EndInit();
            this.Panel1.ResumeLayout(false);
            this.Panel1.PerformLayout();
            this.ResumeLayout(false);
        }

        private FarPoint.Win.Spread.FpSpread _sprComputationReport;

        internal virtual FarPoint.Win.Spread.FpSpread sprComputationReport
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _sprComputationReport;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__sprComputationReport = _sprComputationReport;
                if (withEventsField__sprComputationReport is not null)
                {
                    withEventsField__sprComputationReport.CellClick -= sprComputationReport_CellClick;
                }

                _sprComputationReport = value;
                if (_sprComputationReport is not null)
                {
                    _sprComputationReport.CellClick += sprComputationReport_CellClick;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprComputationReport_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprComputationReport_Sheet1
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _sprComputationReport_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprComputationReport_Sheet1 = value;
            }
        }

        private System.Windows.Forms.ToolTip _ToolTip1;

        internal virtual System.Windows.Forms.ToolTip ToolTip1
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _ToolTip1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ToolTip1 = value;
            }
        }

        private System.Windows.Forms.Panel _Panel1;

        internal virtual System.Windows.Forms.Panel Panel1
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _Panel1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Panel1 = value;
            }
        }

        private System.Windows.Forms.Label _lblOthMsg;

        internal virtual System.Windows.Forms.Label lblOthMsg
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _lblOthMsg;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _lblOthMsg = value;
            }
        }

        private System.Windows.Forms.Button _btnPreview;

        internal virtual System.Windows.Forms.Button btnPreview
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _btnPreview;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__btnPreview = _btnPreview;
                if (withEventsField__btnPreview is not null)
                {
                    withEventsField__btnPreview.Click -= btnPreview_Click;
                }

                _btnPreview = value;
                if (_btnPreview is not null)
                {
                    _btnPreview.Click += btnPreview_Click;
                }
            }
        }

        private System.Windows.Forms.Label _lblName;

        internal virtual System.Windows.Forms.Label lblName
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _lblName;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _lblName = value;
            }
        }

        private System.Windows.Forms.Button _btnClose;

        internal virtual System.Windows.Forms.Button btnClose
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _btnClose;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__btnClose = _btnClose;
                if (withEventsField__btnClose is not null)
                {
                    withEventsField__btnClose.Click -= btnClose_Click;
                }

                _btnClose = value;
                if (_btnClose is not null)
                {
                    _btnClose.Click += btnClose_Click;
                }
            }
        }
    }
}
