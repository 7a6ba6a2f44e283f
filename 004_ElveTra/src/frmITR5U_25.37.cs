/*
 * Reshapes one shared detail grid and its group box to match the capital gains, profit and loss or
 * business schedule named by ITRDetailsTag. The method starts from a two-column baseline and hides
 * the goods-carriage salary controls. A single switch branch then sets the column count, header
 * labels, cell editors, widths, title and box size for that tag. One text editor and one numeric
 * editor are created at the top and assigned to every free-text and every numeric column in all
 * branches. Once the layout is fixed, the grid is sized to the box and ITRDetailsLoad runs against
 * the columns just defined.
 */
namespace ElveTra
{
	public partial class frmITR5U_25 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Rebuilds the layout of sprITRDetails_Sheet1 for the current ITRDetailsTag and then hands
		/// off to ITRDetailsLoad. Callers must set ITRDetailsTag first, because the tag is read
		/// only once, at the switch. An unknown or null tag matches no case. That leaves the
		/// two-column baseline with whatever labels, title, size and position the controls already
		/// had.
		/// </summary>
		private void ITRDetailsSheet()
		{
			// Plain text editor reused for every free-text column below, such as names, PANs,
			// addresses, years and PINs, so one object serves all branches.
			FarPoint.Win.Spread.CellType.TextCellType quot053Ds1obj = new FarPoint.Win.Spread.CellType.TextCellType();

			// Single numeric editor assigned to every amount, share, tonnage, month and
			// property-number column in all branches, so a change to its limits or decimals
			// affects every schedule at once.
			FarPoint.Win.Spread.CellType.NumberCellType numCel = new FarPoint.Win.Spread.CellType.NumberCellType();

			// The bounds are converted from strings through the Visual Basic conversion helper,
			// giving a range of minus to plus 999,999,999,999 as doubles, and values are handled
			// with no decimal places.
			numCel.MaximumValue = Microsoft.VisualBasic.CompilerServices.Conversions.ToDouble("999999999999");
			numCel.MinimumValue = Microsoft.VisualBasic.CompilerServices.Conversions.ToDouble("-999999999999");
			numCel.DecimalPlaces = 0;
			numCel.DecimalPlaces = 0;


			// Two-column baseline. Branches that never set a count, like the nature/amount,
			// PAN/amount and dividend lists, depend on this line. For example, after "LTCG_Land"
			// sets nine columns, choosing "PL_AOI" works with two columns only because of this
			// reset.
			sprITRDetails_Sheet1.Columns.Count = 2;
			// The 44AE salary label and text box are hidden for every tag. Only the "PL_44AE"
			// branch turns them back on, so switching away from that schedule hides them again.
			lbl44AESal.Visible = false;
			txtSalRemrtnToPartnerFirm.Visible = false;
			// A null tag becomes an empty string, which matches no case, so the switch is skipped
			// and the baseline stands.
			switch (ITRDetailsTag ?? "")
			{
				// Two columns: a section picker limited to three choices and a whole-number
				// amount.
				case "LTCG_9dDed":
					sprITRDetails_Sheet1.Columns.Count = 2;
					grbITRDetails.Text = "Deduction Details";

					sprITRDetails_Sheet1.Columns[0].Label = "Section of LTCG Sr No.9d";
					string[] TDS1CelltypeComboItems63 = new[] { "54D", "54G", "54GA" };
					// Each branch builds its own combo editor, so the section lists can differ;
					// the long-term land deduction list is the one that adds "54EC".
					FarPoint.Win.Spread.CellType.ComboBoxCellType quot053Ds1colperscomboobj31 = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
					quot053Ds1colperscomboobj31.Items = TDS1CelltypeComboItems63;
					sprITRDetails_Sheet1.Columns[0].CellType = quot053Ds1colperscomboobj31;
					sprITRDetails_Sheet1.Columns[0].Width = 100;

					sprITRDetails_Sheet1.Columns[1].Label = "Amount";
					sprITRDetails_Sheet1.Columns[1].CellType = numCel;
					sprITRDetails_Sheet1.Columns[1].Width = 100;

					// A box width of 540 gives a grid width of 530 at the end of the method. The
					// same size and position recur in most two- and three-column branches.
					grbITRDetails.Size = new System.Drawing.Size(540, 196);
					grbITRDetails.Location = new System.Drawing.Point(391, 221);

					break;
				case "LTCG_Improve":
					// Mask of four digits, a dash and two digits, so an improvement year takes a
					// form like 2015-16. This editor exists only in this branch.
					FarPoint.Win.Spread.CellType.MaskCellType cowAgncnclass = new FarPoint.Win.Spread.CellType.MaskCellType();
					cowAgncnclass.Mask = "####-##";
					grbITRDetails.Text = "LTCG Improvement Details";
					// Four columns: property number, improvement cost, year and cost index, with
					// the cost and index sharing the whole-number editor.
					sprITRDetails_Sheet1.Columns.Count = 4;
					sprITRDetails_Sheet1.Columns[0].Label = "Property No.";
					sprITRDetails_Sheet1.Columns[0].Width = 50;
					sprITRDetails_Sheet1.Columns[1].Label = "Improvement Cost";
					sprITRDetails_Sheet1.Columns[1].CellType = numCel;
					sprITRDetails_Sheet1.Columns[2].Label = "Improvement F.Y.";
					sprITRDetails_Sheet1.Columns[2].CellType = cowAgncnclass;
					sprITRDetails_Sheet1.Columns[3].Label = "Cost Of Improvement Index";
					sprITRDetails_Sheet1.Columns[3].CellType = numCel;
					sprITRDetails_Sheet1.Columns[3].Width = 100;

					grbITRDetails.Size = new System.Drawing.Size(540, 196);
					grbITRDetails.Location = new System.Drawing.Point(391, 221);
					break;
				// Six columns, so the box widens to 840 and the header row is raised to 40 for the
				// long labels.
				case "LTCG_DeemedInc":
					sprITRDetails_Sheet1.Columns.Count = 6;
					grbITRDetails.Text = "LTCG - Deemed CG Details";

					sprITRDetails_Sheet1.Columns[0].Label = "Previous year in which asset transferred";
					sprITRDetails_Sheet1.Columns[0].CellType = quot053Ds1obj;
					sprITRDetails_Sheet1.Columns[0].Width = 120;

					sprITRDetails_Sheet1.Columns[1].Label = "Section under which deduction claimed in that year";
					// This section picker offers the same three choices as the deduction branch
					// above.
					string[] colTDSDeChoiceItms = new[] { "54D", "54G", "54GA" };
					FarPoint.Win.Spread.CellType.ComboBoxCellType colTDSDeChoice = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
					colTDSDeChoice.Items = colTDSDeChoiceItms;
					sprITRDetails_Sheet1.Columns[1].CellType = colTDSDeChoice;
					sprITRDetails_Sheet1.Columns[1].Width = 150;

					sprITRDetails_Sheet1.Columns[2].Label = "Year in which new asset acquired/constructed";
					sprITRDetails_Sheet1.Columns[2].CellType = quot053Ds1obj;
					sprITRDetails_Sheet1.Columns[2].Width = 150;

					sprITRDetails_Sheet1.Columns[3].Label = "Amount utilised for New Asset out of Capital Gains account";
					sprITRDetails_Sheet1.Columns[3].CellType = numCel;
					sprITRDetails_Sheet1.Columns[3].Width = 190;

					sprITRDetails_Sheet1.Columns[4].Label = "Amount not used for new asset or remained unutilized in Capital gains account (X)";
					sprITRDetails_Sheet1.Columns[4].CellType = numCel;
					sprITRDetails_Sheet1.Columns[4].Width = 170;

					// The final column is a two-choice Yes/No picker tied to the cut-off named in
					// its label.
					sprITRDetails_Sheet1.Columns[5].Label = "Whether date of limitation / withdrawal was before 23rd July 2024";
					string[] colTDSDeChoiceItms1 = new[] { "Yes", "No" };
					FarPoint.Win.Spread.CellType.ComboBoxCellType colTDSDeChoice1 = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
					colTDSDeChoice1.Items = colTDSDeChoiceItms1;
					sprITRDetails_Sheet1.Columns[5].CellType = colTDSDeChoice1;
					sprITRDetails_Sheet1.Columns[5].Width = 15;

					// With 840 the grid ends up 830 wide, while the six set widths add up to 795.
					grbITRDetails.Size = new System.Drawing.Size(840, 196);
					grbITRDetails.Location = new System.Drawing.Point(391, 221);
					sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 40;
					break;
				case "LTCG_Land":
					// State editor lists TPITRMod1.arrStateList, shows up to ten entries when
					// dropped, and is editable, so a value can be typed as well as picked.
					FarPoint.Win.Spread.CellType.ComboBoxCellType LandState = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
					LandState.Items = TPITRMod1.arrStateList;
					LandState.MaxDrop = 10;
					LandState.ListOffset = 0;
					LandState.ListWidth = 0;
					LandState.Editable = true;

					// Nine columns for each property sold. Identifiers, buyer details and address
					// are text, share and amount are whole numbers, and the state picker comes
					// last.
					sprITRDetails_Sheet1.Columns.Count = 9;
					grbITRDetails.Text = "LTCG Immovable property Details";

					sprITRDetails_Sheet1.Columns[0].Label = "Property No. (1,2,3..)";
					sprITRDetails_Sheet1.Columns[0].CellType = quot053Ds1obj;
					sprITRDetails_Sheet1.Columns[0].Width = 100;

					sprITRDetails_Sheet1.Columns[1].Label = "Name of Buyer";
					sprITRDetails_Sheet1.Columns[1].CellType = quot053Ds1obj;
					sprITRDetails_Sheet1.Columns[1].Width = 100;

					sprITRDetails_Sheet1.Columns[2].Label = "PAN of Buyer";
					sprITRDetails_Sheet1.Columns[2].CellType = quot053Ds1obj;
					sprITRDetails_Sheet1.Columns[2].Width = 100;

					sprITRDetails_Sheet1.Columns[3].Label = "Aadhaar of Buyer";
					sprITRDetails_Sheet1.Columns[3].CellType = quot053Ds1obj;
					sprITRDetails_Sheet1.Columns[3].Width = 100;

					sprITRDetails_Sheet1.Columns[4].Label = "Percentage share";
					sprITRDetails_Sheet1.Columns[4].CellType = numCel;
					sprITRDetails_Sheet1.Columns[4].Width = 100;

					sprITRDetails_Sheet1.Columns[5].Label = "Amount";
					sprITRDetails_Sheet1.Columns[5].CellType = numCel;
					sprITRDetails_Sheet1.Columns[5].Width = 100;

					sprITRDetails_Sheet1.Columns[6].Label = "Address of Property";
					sprITRDetails_Sheet1.Columns[6].CellType = quot053Ds1obj;
					sprITRDetails_Sheet1.Columns[6].Width = 150;

					sprITRDetails_Sheet1.Columns[7].Label = "PinCode";
					sprITRDetails_Sheet1.Columns[7].CellType = quot053Ds1obj;
					sprITRDetails_Sheet1.Columns[7].Width = 100;

					sprITRDetails_Sheet1.Columns[8].Label = "State";
					sprITRDetails_Sheet1.Columns[8].CellType = LandState;
					sprITRDetails_Sheet1.Columns[8].Width = 100;

					// The nine set widths add up to 950, more than the 830-wide grid that results
					// from this box.
					grbITRDetails.Size = new System.Drawing.Size(840, 196);
					grbITRDetails.Location = new System.Drawing.Point(391, 221);

					break;
				// Three columns tie a deduction to a property: number, section and amount. Its
				// four-item section list is the only one that includes "54EC".
				case "LTCG_LandDed":
					sprITRDetails_Sheet1.Columns.Count = 3;
					grbITRDetails.Text = "Deduction Details";

					sprITRDetails_Sheet1.Columns[0].Label = "PropertyNo";
					// The property number is numeric here and falls within the same whole-number
					// range as the amounts.
					sprITRDetails_Sheet1.Columns[0].CellType = numCel;
					sprITRDetails_Sheet1.Columns[1].Width = 50;

					sprITRDetails_Sheet1.Columns[1].Label = "Section";
					string[] TDS1CelltypeComboItems631 = new[] { "54D", "54EC", "54G", "54GA" };
					FarPoint.Win.Spread.CellType.ComboBoxCellType quot053Ds1colperscomboobj311 = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
					quot053Ds1colperscomboobj311.Items = TDS1CelltypeComboItems631;
					sprITRDetails_Sheet1.Columns[1].CellType = quot053Ds1colperscomboobj311;
					sprITRDetails_Sheet1.Columns[1].Width = 100;

					sprITRDetails_Sheet1.Columns[2].Label = "Amount";
					sprITRDetails_Sheet1.Columns[2].CellType = numCel;
					sprITRDetails_Sheet1.Columns[2].Width = 100;

					grbITRDetails.Size = new System.Drawing.Size(540, 196);
					grbITRDetails.Location = new System.Drawing.Point(391, 221);

					break;
				// Short- and long-term slump sale tags share one layout. RowCount is fixed at 1,
				// so the grid offers a single pair of fair market values.
				case "STCG_2a":
				case "LTCG_2a":
					sprITRDetails_Sheet1.ColumnCount = 2;
					sprITRDetails_Sheet1.RowCount = 1;
					grbITRDetails.Text = "From slump sale";

					sprITRDetails_Sheet1.Columns[0].Label = "Fair market value as per Rule 11UAE(2)";
					sprITRDetails_Sheet1.Columns[0].CellType = numCel;
					sprITRDetails_Sheet1.Columns[0].Width = 120;

					sprITRDetails_Sheet1.Columns[1].Label = "Fair market value as per Rule 11UAE(3)";
					sprITRDetails_Sheet1.Columns[1].CellType = numCel;
					sprITRDetails_Sheet1.Columns[1].Width = 120;

					// Only the size is set in this branch; Location keeps its current value, and
					// the grid ends up 430 wide.
					grbITRDetails.Size = new System.Drawing.Size(440, 196);
					sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 40;
					break;
				// Same as the long-term deemed gains layout without the final Yes/No column, so
				// five columns instead of six.
				case "STCG_DeemedCG":
					sprITRDetails_Sheet1.Columns.Count = 5;
					grbITRDetails.Text = "STCG Deemed CG Details";

					sprITRDetails_Sheet1.Columns[0].Label = "Previous year in which asset transferred";
					sprITRDetails_Sheet1.Columns[0].CellType = quot053Ds1obj;
					sprITRDetails_Sheet1.Columns[0].Width = 120;

					sprITRDetails_Sheet1.Columns[1].Label = "Section under which deduction claimed in that year";
					string[] colTDSDeChoiceItms11 = new[] { "54D", "54G", "54GA" };
					FarPoint.Win.Spread.CellType.ComboBoxCellType colTDSDeChoice11 = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
					colTDSDeChoice11.Items = colTDSDeChoiceItms11;
					sprITRDetails_Sheet1.Columns[1].CellType = colTDSDeChoice11;
					sprITRDetails_Sheet1.Columns[1].Width = 150;

					sprITRDetails_Sheet1.Columns[2].Label = "Year in which new asset acquired/constructed";
					sprITRDetails_Sheet1.Columns[2].CellType = quot053Ds1obj;
					sprITRDetails_Sheet1.Columns[2].Width = 150;

					sprITRDetails_Sheet1.Columns[3].Label = "Amount utilised for New Asset out of Capital Gains account";
					sprITRDetails_Sheet1.Columns[3].CellType = numCel;
					sprITRDetails_Sheet1.Columns[3].Width = 190;

					sprITRDetails_Sheet1.Columns[4].Label = "Amount not used for new asset or remained unutilized in Capital gains account (X)";
					sprITRDetails_Sheet1.Columns[4].CellType = numCel;
					sprITRDetails_Sheet1.Columns[4].Width = 170;

					grbITRDetails.Size = new System.Drawing.Size(840, 196);
					grbITRDetails.Location = new System.Drawing.Point(391, 221);
					sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 40;
					break;
				case "STCG_6FDed":
					// Sets no column count, so it runs on the two-column baseline from the top of
					// the method.
					grbITRDetails.Text = "Deduction Details of STCG Sr No.6F";

					sprITRDetails_Sheet1.Columns[0].Label = "Section";
					string[] TDS1CelltypeComboItems6311 = new[] { "54D", "54G", "54GA" };
					FarPoint.Win.Spread.CellType.ComboBoxCellType quot053Ds1colperscomboobj3111 = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
					quot053Ds1colperscomboobj3111.Items = TDS1CelltypeComboItems6311;
					sprITRDetails_Sheet1.Columns[0].CellType = quot053Ds1colperscomboobj3111;
					sprITRDetails_Sheet1.Columns[0].Width = 100;

					sprITRDetails_Sheet1.Columns[1].Label = "Amount";
					sprITRDetails_Sheet1.Columns[1].CellType = numCel;
					sprITRDetails_Sheet1.Columns[1].Width = 100;

					grbITRDetails.Size = new System.Drawing.Size(540, 196);
					grbITRDetails.Location = new System.Drawing.Point(391, 221);

					break;
				// Mirrors the long-term land deduction layout, but its section list has three
				// items and no "54EC".
				case "STCG_LandDed":
					sprITRDetails_Sheet1.Columns.Count = 3;
					grbITRDetails.Text = "Deduction Details of STCG Sr No.3d";

					sprITRDetails_Sheet1.Columns[0].Label = "PropertyNo";
					sprITRDetails_Sheet1.Columns[0].CellType = numCel;
					sprITRDetails_Sheet1.Columns[1].Width = 50;

					sprITRDetails_Sheet1.Columns[1].Label = "Section";
					string[] TDS1CelltypeComboItems63111 = new[] { "54D", "54G", "54GA" };
					FarPoint.Win.Spread.CellType.ComboBoxCellType quot053Ds1colperscomboobj31111 = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
					quot053Ds1colperscomboobj31111.Items = TDS1CelltypeComboItems63111;
					sprITRDetails_Sheet1.Columns[1].CellType = quot053Ds1colperscomboobj31111;
					sprITRDetails_Sheet1.Columns[1].Width = 100;

					sprITRDetails_Sheet1.Columns[2].Label = "Amount";
					sprITRDetails_Sheet1.Columns[2].CellType = numCel;
					sprITRDetails_Sheet1.Columns[2].Width = 100;

					grbITRDetails.Size = new System.Drawing.Size(540, 196);
					grbITRDetails.Location = new System.Drawing.Point(391, 221);

					break;
				case "STCG_Land":
					// The column count is set before the state editor is built, unlike the
					// long-term land branch. The resulting nine columns are the same.
					sprITRDetails_Sheet1.Columns.Count = 9;
					FarPoint.Win.Spread.CellType.ComboBoxCellType LandState1 = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
					LandState1.Items = TPITRMod1.arrStateList;
					LandState1.MaxDrop = 10;
					LandState1.ListOffset = 0;
					LandState1.ListWidth = 0;
					LandState1.Editable = true;
					grbITRDetails.Text = "STCG Immovable property Details";

					sprITRDetails_Sheet1.Columns[0].Label = "Property No. (1,2,3..)";
					sprITRDetails_Sheet1.Columns[0].CellType = quot053Ds1obj;
					sprITRDetails_Sheet1.Columns[0].Width = 100;

					sprITRDetails_Sheet1.Columns[1].Label = "Name of Buyer";
					sprITRDetails_Sheet1.Columns[1].CellType = quot053Ds1obj;
					sprITRDetails_Sheet1.Columns[1].Width = 100;

					sprITRDetails_Sheet1.Columns[2].Label = "PAN of Buyer";
					sprITRDetails_Sheet1.Columns[2].CellType = quot053Ds1obj;
					sprITRDetails_Sheet1.Columns[2].Width = 100;

					sprITRDetails_Sheet1.Columns[3].Label = "Aadhaar of Buyer";
					sprITRDetails_Sheet1.Columns[3].CellType = quot053Ds1obj;
					sprITRDetails_Sheet1.Columns[3].Width = 100;

					sprITRDetails_Sheet1.Columns[4].Label = "Percentage share";
					sprITRDetails_Sheet1.Columns[4].CellType = numCel;
					sprITRDetails_Sheet1.Columns[4].Width = 100;

					sprITRDetails_Sheet1.Columns[5].Label = "Amount";
					sprITRDetails_Sheet1.Columns[5].CellType = numCel;
					sprITRDetails_Sheet1.Columns[5].Width = 100;

					sprITRDetails_Sheet1.Columns[6].Label = "Address of Property";
					sprITRDetails_Sheet1.Columns[6].CellType = quot053Ds1obj;
					sprITRDetails_Sheet1.Columns[6].Width = 150;

					sprITRDetails_Sheet1.Columns[7].Label = "PinCode";
					sprITRDetails_Sheet1.Columns[7].CellType = quot053Ds1obj;
					sprITRDetails_Sheet1.Columns[7].Width = 100;

					sprITRDetails_Sheet1.Columns[8].Label = "State";
					sprITRDetails_Sheet1.Columns[8].CellType = LandState1;
					sprITRDetails_Sheet1.Columns[8].Width = 100;

					grbITRDetails.Size = new System.Drawing.Size(840, 196);
					grbITRDetails.Location = new System.Drawing.Point(391, 221);

					break;
				// Nature/amount list on the two-column baseline. This shape repeats for direct
				// expenses, other income, other expenses and exempt income, with only the title
				// differing.
				case "PL_TR_OOR":
					grbITRDetails.Text = "Other operating revenues (specify nature and amount)";

					sprITRDetails_Sheet1.Columns[0].Label = "Nature";
					sprITRDetails_Sheet1.Columns[0].CellType = quot053Ds1obj;
					sprITRDetails_Sheet1.Columns[0].Width = 200;

					sprITRDetails_Sheet1.Columns[1].Label = "Amount";
					sprITRDetails_Sheet1.Columns[1].CellType = numCel;

					grbITRDetails.Size = new System.Drawing.Size(540, 196);
					grbITRDetails.Location = new System.Drawing.Point(391, 221);
					break;
				case "PL_TR_ODE":
					grbITRDetails.Text = "Other direct expenses (specify nature and amount)";

					sprITRDetails_Sheet1.Columns[0].Label = "Nature";
					sprITRDetails_Sheet1.Columns[0].CellType = quot053Ds1obj;
					sprITRDetails_Sheet1.Columns[0].Width = 200;

					sprITRDetails_Sheet1.Columns[1].Label = "Amount";
					sprITRDetails_Sheet1.Columns[1].CellType = numCel;

					grbITRDetails.Size = new System.Drawing.Size(540, 196);
					grbITRDetails.Location = new System.Drawing.Point(391, 221);

					break;
				case "PL_AOI":
					grbITRDetails.Text = "Any Other Income (specify nature and amount)";

					sprITRDetails_Sheet1.Columns[0].Label = "Nature";
					sprITRDetails_Sheet1.Columns[0].CellType = quot053Ds1obj;
					sprITRDetails_Sheet1.Columns[0].Width = 200;

					sprITRDetails_Sheet1.Columns[1].Label = "Amount";
					sprITRDetails_Sheet1.Columns[1].CellType = numCel;

					grbITRDetails.Size = new System.Drawing.Size(540, 196);
					grbITRDetails.Location = new System.Drawing.Point(391, 221);
					break;
				case "PL_OthEx":
					grbITRDetails.Text = "Other Expenses (specify nature and amount)";

					sprITRDetails_Sheet1.Columns[0].Label = "Nature";
					sprITRDetails_Sheet1.Columns[0].CellType = quot053Ds1obj;
					sprITRDetails_Sheet1.Columns[0].Width = 200;

					sprITRDetails_Sheet1.Columns[1].Label = "Amount";
					sprITRDetails_Sheet1.Columns[1].CellType = numCel;

					grbITRDetails.Size = new System.Drawing.Size(540, 196);
					grbITRDetails.Location = new System.Drawing.Point(391, 221);
					break;
				// Same two-column shape, but the text column holds a PAN instead of a nature.
				case "PL_BadD":
					grbITRDetails.Text = "Bad Debts (specify PAN and amount)";

					sprITRDetails_Sheet1.Columns[0].Label = "PAN";
					sprITRDetails_Sheet1.Columns[0].CellType = quot053Ds1obj;
					sprITRDetails_Sheet1.Columns[0].Width = 200;

					sprITRDetails_Sheet1.Columns[1].Label = "Amount";
					sprITRDetails_Sheet1.Columns[1].CellType = numCel;

					grbITRDetails.Size = new System.Drawing.Size(540, 196);
					grbITRDetails.Location = new System.Drawing.Point(391, 221);
					break;
				// Ten columns for each debtor without a PAN: name, five address parts as text,
				// state and country pickers, PIN and amount. The box widens to 912, giving a
				// 902-wide grid.
				case "PL_OthBadD":
					sprITRDetails_Sheet1.Columns.Count = 10;
					grbITRDetails.Text = "Others (more than Rs. 1 lakh) where PAN is not available";

					sprITRDetails_Sheet1.Columns[0].Label = "Name";
					sprITRDetails_Sheet1.Columns[0].CellType = quot053Ds1obj;
					sprITRDetails_Sheet1.Columns[0].Width = 100;

					sprITRDetails_Sheet1.Columns[1].Label = "Flat/Door/Block No.";
					sprITRDetails_Sheet1.Columns[1].CellType = quot053Ds1obj;
					sprITRDetails_Sheet1.Columns[1].Width = 150;

					sprITRDetails_Sheet1.Columns[2].Label = "Name of Premises/Building/VIllage";
					sprITRDetails_Sheet1.Columns[2].CellType = quot053Ds1obj;
					sprITRDetails_Sheet1.Columns[2].Width = 150;

					sprITRDetails_Sheet1.Columns[3].Label = "Road/Street/Post Office";
					sprITRDetails_Sheet1.Columns[3].CellType = quot053Ds1obj;
					sprITRDetails_Sheet1.Columns[3].Width = 100;

					sprITRDetails_Sheet1.Columns[4].Label = "Area/Locality";
					sprITRDetails_Sheet1.Columns[4].CellType = quot053Ds1obj;
					sprITRDetails_Sheet1.Columns[4].Width = 100;

					sprITRDetails_Sheet1.Columns[5].Label = "Town/City/District";
					sprITRDetails_Sheet1.Columns[5].CellType = quot053Ds1obj;
					sprITRDetails_Sheet1.Columns[5].Width = 100;

					sprITRDetails_Sheet1.Columns[6].Label = "State";
					FarPoint.Win.Spread.CellType.ComboBoxCellType rbfrom = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
					rbfrom.Items = TPITRMod1.arrStateList;
					rbfrom.MaxDrop = 10;
					rbfrom.ListOffset = 0;
					rbfrom.ListWidth = 0;
					rbfrom.Editable = true;
					sprITRDetails_Sheet1.Columns[6].CellType = rbfrom;
					sprITRDetails_Sheet1.Columns[6].Width = 100;

					sprITRDetails_Sheet1.Columns[7].Label = "Country";
					// Country picker built like the state picker but fed from
					// TPITRMod1.arrCountryList, with up to ten visible entries and typing allowed.
					FarPoint.Win.Spread.CellType.ComboBoxCellType quot053Ds1colinccshrearchcombobox = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
					quot053Ds1colinccshrearchcombobox.Items = TPITRMod1.arrCountryList;
					quot053Ds1colinccshrearchcombobox.MaxDrop = 10;
					quot053Ds1colinccshrearchcombobox.ListOffset = 0;
					quot053Ds1colinccshrearchcombobox.ListWidth = 0;
					quot053Ds1colinccshrearchcombobox.Editable = true;
					sprITRDetails_Sheet1.Columns[7].CellType = quot053Ds1colinccshrearchcombobox;
					sprITRDetails_Sheet1.Columns[7].Width = 100;

					sprITRDetails_Sheet1.Columns[8].Label = "PIN";
					sprITRDetails_Sheet1.Columns[8].CellType = quot053Ds1obj;
					sprITRDetails_Sheet1.Columns[8].Width = 50;

					sprITRDetails_Sheet1.Columns[9].Label = "Amount";
					sprITRDetails_Sheet1.Columns[9].CellType = numCel;

					grbITRDetails.Size = new System.Drawing.Size(912, 193);
					grbITRDetails.Location = new System.Drawing.Point(391, 221);
					sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 40;
					break;
				// The only branch that shows the salary label and text box hidden at the top.
				case "PL_44AE":
					lbl44AESal.Visible = true;
					txtSalRemrtnToPartnerFirm.Visible = true;
					sprITRDetails_Sheet1.Columns.Count = 5;
					grbITRDetails.Text = "COMPUTATION OF PRESUMPTIVE INCOME FROM GOODS CARRIAGES u/s 44AE";

					sprITRDetails_Sheet1.Columns[0].Label = "Registration No of Goods";
					sprITRDetails_Sheet1.Columns[0].CellType = quot053Ds1obj;
					sprITRDetails_Sheet1.Columns[0].Width = 100;

					sprITRDetails_Sheet1.Columns[1].Label = "Whether owned/leased/hired";
					// Ownership picker with three fixed values.
					string[] TypeOfTransporter = new[] { "OWN", "LEASE", "HIRED" };
					FarPoint.Win.Spread.CellType.ComboBoxCellType cmbTypeOfTransporter = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
					cmbTypeOfTransporter.Items = TypeOfTransporter;
					sprITRDetails_Sheet1.Columns[1].CellType = cmbTypeOfTransporter;
					sprITRDetails_Sheet1.Columns[1].Width = 100;
					sprITRDetails_Sheet1.Columns[2].Label = "Tonnage capacity of goods carriage  (in MT)";
					sprITRDetails_Sheet1.Columns[2].CellType = numCel;
					sprITRDetails_Sheet1.Columns[2].Width = 110;

					sprITRDetails_Sheet1.Columns[3].Label = "Number of months for which goods carriage was owned/ leased/hired by assesse";
					sprITRDetails_Sheet1.Columns[3].CellType = numCel;
					sprITRDetails_Sheet1.Columns[3].Width = 180;

					// The rate rule appears only in this header text; the column itself is a plain
					// whole-number cell. For example, under the label's rule, a 15 MT carriage
					// held for 12 months would give 15 × 1000 × 12 = 180000 in this cell.
					sprITRDetails_Sheet1.Columns[4].Label = "Presumptive income u/s 44AE for the goods carriage (Computed @ Rs.1000 per ton per month in case tonnage exceeds 12MT, or else @ Rs.7500 per month) or the amount claimed to have been actually earned, whichever is higher";
					sprITRDetails_Sheet1.Columns[4].CellType = numCel;
					sprITRDetails_Sheet1.Columns[4].Width = 370;

					// A height of 210 and a header row of 60 leave room for the long labels. A
					// width of 912 gives a 902-wide grid, while the five set widths add up to 860.
					grbITRDetails.Size = new System.Drawing.Size(912, 210);
					grbITRDetails.Location = new System.Drawing.Point(391, 221);
					sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 60;
					break;
				case "BP_Exempt":
					grbITRDetails.Text = "Any Other Exempt Income (specify nature and amount)";

					sprITRDetails_Sheet1.Columns[0].Label = "Nature";
					sprITRDetails_Sheet1.Columns[0].CellType = quot053Ds1obj;
					sprITRDetails_Sheet1.Columns[0].Width = 200;

					sprITRDetails_Sheet1.Columns[1].Label = "Amount";
					sprITRDetails_Sheet1.Columns[1].CellType = numCel;

					grbITRDetails.Size = new System.Drawing.Size(540, 196);
					grbITRDetails.Location = new System.Drawing.Point(391, 221);
					break;
				// Two fixed rows are pre-filled below: row 0 for dividend income and row 1 for all
				// other income.
				case "BP_IncCredited":
					grbITRDetails.Text = "Income Creadited to Other Sources";
					sprITRDetails_Sheet1.RowCount = 2;
					sprITRDetails_Sheet1.Columns[0].Label = "Nature";
					// Column 0 is locked and has no editor assigned here, so the two row names
					// written below cannot be edited in the grid. Only the amount column takes
					// input.
					sprITRDetails_Sheet1.Columns[0].Locked = true;
					sprITRDetails_Sheet1.Columns[0].Width = 200;

					sprITRDetails_Sheet1.Columns[1].Label = "Amount";
					sprITRDetails_Sheet1.Columns[1].CellType = numCel;

					sprITRDetails_Sheet1.Cells[0, 0].Text = "Dividend Income";
					sprITRDetails_Sheet1.Cells[1, 0].Text = "Other than Dividend Income";

					grbITRDetails.Size = new System.Drawing.Size(540, 196);
					grbITRDetails.Location = new System.Drawing.Point(391, 221);
					break;
			}
			// The grid width follows the box width less 10 pixels; for example, 840 gives 830.
			// Checked arithmetic throws OverflowException instead of wrapping if the subtraction
			// overflows. For an unmatched tag, the box keeps its earlier width.
			sprITRDetails.Width = checked(grbITRDetails.Width - 10);
			// Called only after the columns, editors and sizes are in place, so loading runs
			// against the layout just chosen.
			ITRDetailsLoad();
		}
	}
}
