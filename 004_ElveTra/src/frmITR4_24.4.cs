/*
 * Exposes a set of the form's controls as virtual properties over private backing fields. Every
 * setter is synchronized. Setters for input controls move their event handler from the outgoing
 * control to the incoming one, so a reassignment never leaves two controls wired or the new one
 * unwired. Related text boxes share one TextChanged handler per group: self and family, self and
 * family senior citizen, parents, parents senior citizen, and the section 89A salary boxes. The
 * two senior-citizen combo boxes each get their own SelectedIndexChanged handler, and sprSal89A
 * gets both an Advance and a Change handler. Labels, the tab page, sheet views and the remaining
 * controls are only stored, with no event wiring.
 */
using global::System;
using global::System.Collections;
using global::System.Collections.Generic;
using global::System.ComponentModel;
using global::System.Data;
using global::System.Diagnostics;
using global::System.Drawing;
using global::System.IO;
using global::System.Runtime.CompilerServices;
using global::System.Windows.Forms;
using global::FarPoint.Win.Spread;
using global::FarPoint.Win.Spread.CellType;
using global::Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR4_24 : Form
	{
		/// <summary>
		/// Wired to txtSelfAndFamily_TextChanged, the same handler txtSelfAndFamily uses, so an
		/// edit in either box runs identical code. Any change to that handler affects both boxes.
		/// </summary>
		internal virtual TextBox txtSelfAndFamilySeniorCitizen
		{
			get
			{
				return this._txtSelfAndFamilySeniorCitizen;
			}
			// On an instance member this attribute locks the form object for the whole setter. Two
			// concurrent assignments therefore can't interleave the detach of one with the attach
			// of the other.
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// A new delegate is built on every set, yet -= still finds the earlier one:
				// delegate equality compares target object and method, not instance identity.
				EventHandler value2 = new EventHandler(this.txtSelfAndFamily_TextChanged);
				TextBox txtSelfAndFamilySeniorCitizen = this._txtSelfAndFamilySeniorCitizen;
				// The old control is null on the first assignment, so there is nothing to detach
				// and the removal is skipped.
				if (txtSelfAndFamilySeniorCitizen != null)
				{
					// Detaching before the swap stops the replaced control from calling the
					// handler once it is no longer the one this property returns.
					txtSelfAndFamilySeniorCitizen.TextChanged -= value2;
				}
				this._txtSelfAndFamilySeniorCitizen = value;
				// The local is reloaded from the field rather than from value, so the attach step
				// works on exactly what the property now holds.
				txtSelfAndFamilySeniorCitizen = this._txtSelfAndFamilySeniorCitizen;
				// Assigning null leaves the property empty and unwired. The handler is only
				// attached when a real control arrives.
				if (txtSelfAndFamilySeniorCitizen != null)
				{
					txtSelfAndFamilySeniorCitizen.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// Same detach-then-attach pattern as above, with txtSelfAndFamily_TextChanged.
		/// </summary>
		internal virtual TextBox txtSelfAndFamily
		{
			get
			{
				return this._txtSelfAndFamily;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtSelfAndFamily_TextChanged);
				TextBox txtSelfAndFamily = this._txtSelfAndFamily;
				if (txtSelfAndFamily != null)
				{
					txtSelfAndFamily.TextChanged -= value2;
				}
				this._txtSelfAndFamily = value;
				txtSelfAndFamily = this._txtSelfAndFamily;
				if (txtSelfAndFamily != null)
				{
					txtSelfAndFamily.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// Hooks SelectedIndexChanged, not TextChanged. The handler runs when the selected index
		/// changes, including when code sets SelectedIndex, and not while the user merely types
		/// into an editable combo.
		/// </summary>
		internal virtual ComboBox cboParentsSeniorCitizenFlag
		{
			get
			{
				return this._cboParentsSeniorCitizenFlag;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.cboParentsSeniorCitizenFlag_SelectedIndexChanged);
				ComboBox cboParentsSeniorCitizenFlag = this._cboParentsSeniorCitizenFlag;
				if (cboParentsSeniorCitizenFlag != null)
				{
					cboParentsSeniorCitizenFlag.SelectedIndexChanged -= value2;
				}
				this._cboParentsSeniorCitizenFlag = value;
				cboParentsSeniorCitizenFlag = this._cboParentsSeniorCitizenFlag;
				if (cboParentsSeniorCitizenFlag != null)
				{
					cboParentsSeniorCitizenFlag.SelectedIndexChanged += value2;
				}
			}
		}

		/// <summary>
		/// Same wiring as cboParentsSeniorCitizenFlag, but with its own handler,
		/// cboSeniorCitizenFlag_SelectedIndexChanged.
		/// </summary>
		internal virtual ComboBox cboSeniorCitizenFlag
		{
			get
			{
				return this._cboSeniorCitizenFlag;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.cboSeniorCitizenFlag_SelectedIndexChanged);
				ComboBox cboSeniorCitizenFlag = this._cboSeniorCitizenFlag;
				if (cboSeniorCitizenFlag != null)
				{
					cboSeniorCitizenFlag.SelectedIndexChanged -= value2;
				}
				this._cboSeniorCitizenFlag = value;
				cboSeniorCitizenFlag = this._cboSeniorCitizenFlag;
				if (cboSeniorCitizenFlag != null)
				{
					cboSeniorCitizenFlag.SelectedIndexChanged += value2;
				}
			}
		}

		/// <summary>
		/// No handler is attached here, so edits to this box trigger nothing through this property;
		/// the setter only replaces the reference.
		/// </summary>
		internal virtual TextBox txtEligibleAmountOfDedn
		{
			get
			{
				return this._txtEligibleAmountOfDedn;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtEligibleAmountOfDedn = value;
			}
		}

		/// <summary>
		/// Plain store: replacing the label just swaps the reference, with nothing to detach or
		/// attach.
		/// </summary>
		internal virtual Label Label7
		{
			get
			{
				return this._Label7;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label7 = value;
			}
		}

		/// <summary>
		/// One of three parents-senior-citizen boxes routed to
		/// txtHlthInsPremParentsSrCtzn_TextChanged, although the handler is named after only one of
		/// them. A new box joining this group needs the same delegate in its setter.
		/// </summary>
		internal virtual TextBox txtMedicalExpParentsSrCtzn
		{
			get
			{
				return this._txtMedicalExpParentsSrCtzn;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtHlthInsPremParentsSrCtzn_TextChanged);
				TextBox txtMedicalExpParentsSrCtzn = this._txtMedicalExpParentsSrCtzn;
				if (txtMedicalExpParentsSrCtzn != null)
				{
					txtMedicalExpParentsSrCtzn.TextChanged -= value2;
				}
				this._txtMedicalExpParentsSrCtzn = value;
				txtMedicalExpParentsSrCtzn = this._txtMedicalExpParentsSrCtzn;
				if (txtMedicalExpParentsSrCtzn != null)
				{
					txtMedicalExpParentsSrCtzn.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// Also routed to txtHlthInsPremParentsSrCtzn_TextChanged, so a change here runs the same
		/// code as a change in the premium box.
		/// </summary>
		internal virtual TextBox txtPrevHlthChckUpParentsSrCtzn
		{
			get
			{
				return this._txtPrevHlthChckUpParentsSrCtzn;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtHlthInsPremParentsSrCtzn_TextChanged);
				TextBox txtPrevHlthChckUpParentsSrCtzn = this._txtPrevHlthChckUpParentsSrCtzn;
				if (txtPrevHlthChckUpParentsSrCtzn != null)
				{
					txtPrevHlthChckUpParentsSrCtzn.TextChanged -= value2;
				}
				this._txtPrevHlthChckUpParentsSrCtzn = value;
				txtPrevHlthChckUpParentsSrCtzn = this._txtPrevHlthChckUpParentsSrCtzn;
				if (txtPrevHlthChckUpParentsSrCtzn != null)
				{
					txtPrevHlthChckUpParentsSrCtzn.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// Third member of the parents-senior-citizen group, sharing the handler named after it.
		/// </summary>
		internal virtual TextBox txtHlthInsPremParentsSrCtzn
		{
			get
			{
				return this._txtHlthInsPremParentsSrCtzn;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtHlthInsPremParentsSrCtzn_TextChanged);
				TextBox txtHlthInsPremParentsSrCtzn = this._txtHlthInsPremParentsSrCtzn;
				if (txtHlthInsPremParentsSrCtzn != null)
				{
					txtHlthInsPremParentsSrCtzn.TextChanged -= value2;
				}
				this._txtHlthInsPremParentsSrCtzn = value;
				txtHlthInsPremParentsSrCtzn = this._txtHlthInsPremParentsSrCtzn;
				if (txtHlthInsPremParentsSrCtzn != null)
				{
					txtHlthInsPremParentsSrCtzn.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// Shares txtHlthInsPremParents_TextChanged with txtHlthInsPremParents, forming the parents
		/// group that is not marked senior citizen.
		/// </summary>
		internal virtual TextBox txtPrevHlthChckUpParents
		{
			get
			{
				return this._txtPrevHlthChckUpParents;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtHlthInsPremParents_TextChanged);
				TextBox txtPrevHlthChckUpParents = this._txtPrevHlthChckUpParents;
				if (txtPrevHlthChckUpParents != null)
				{
					txtPrevHlthChckUpParents.TextChanged -= value2;
				}
				this._txtPrevHlthChckUpParents = value;
				txtPrevHlthChckUpParents = this._txtPrevHlthChckUpParents;
				if (txtPrevHlthChckUpParents != null)
				{
					txtPrevHlthChckUpParents.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// Second member of the parents group. Both boxes call one handler, so it can't tell from
		/// the event alone which box changed without inspecting sender.
		/// </summary>
		internal virtual TextBox txtHlthInsPremParents
		{
			get
			{
				return this._txtHlthInsPremParents;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtHlthInsPremParents_TextChanged);
				TextBox txtHlthInsPremParents = this._txtHlthInsPremParents;
				if (txtHlthInsPremParents != null)
				{
					txtHlthInsPremParents.TextChanged -= value2;
				}
				this._txtHlthInsPremParents = value;
				txtHlthInsPremParents = this._txtHlthInsPremParents;
				if (txtHlthInsPremParents != null)
				{
					txtHlthInsPremParents.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// One of three self-and-family senior-citizen boxes, all routed to
		/// txtHlthInsPremSlfFamSrCtzn_TextChanged.
		/// </summary>
		internal virtual TextBox txtMedicalExpSlfFamSrCtzn
		{
			get
			{
				return this._txtMedicalExpSlfFamSrCtzn;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtHlthInsPremSlfFamSrCtzn_TextChanged);
				TextBox txtMedicalExpSlfFamSrCtzn = this._txtMedicalExpSlfFamSrCtzn;
				if (txtMedicalExpSlfFamSrCtzn != null)
				{
					txtMedicalExpSlfFamSrCtzn.TextChanged -= value2;
				}
				this._txtMedicalExpSlfFamSrCtzn = value;
				txtMedicalExpSlfFamSrCtzn = this._txtMedicalExpSlfFamSrCtzn;
				if (txtMedicalExpSlfFamSrCtzn != null)
				{
					txtMedicalExpSlfFamSrCtzn.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// Same senior-citizen handler as the medical expense and premium boxes beside it.
		/// </summary>
		internal virtual TextBox txtPrevHlthChckUpSlfFamSrCtzn
		{
			get
			{
				return this._txtPrevHlthChckUpSlfFamSrCtzn;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtHlthInsPremSlfFamSrCtzn_TextChanged);
				TextBox txtPrevHlthChckUpSlfFamSrCtzn = this._txtPrevHlthChckUpSlfFamSrCtzn;
				if (txtPrevHlthChckUpSlfFamSrCtzn != null)
				{
					txtPrevHlthChckUpSlfFamSrCtzn.TextChanged -= value2;
				}
				this._txtPrevHlthChckUpSlfFamSrCtzn = value;
				txtPrevHlthChckUpSlfFamSrCtzn = this._txtPrevHlthChckUpSlfFamSrCtzn;
				if (txtPrevHlthChckUpSlfFamSrCtzn != null)
				{
					txtPrevHlthChckUpSlfFamSrCtzn.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// Third member of the self-and-family senior-citizen group.
		/// </summary>
		internal virtual TextBox txtHlthInsPremSlfFamSrCtzn
		{
			get
			{
				return this._txtHlthInsPremSlfFamSrCtzn;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtHlthInsPremSlfFamSrCtzn_TextChanged);
				TextBox txtHlthInsPremSlfFamSrCtzn = this._txtHlthInsPremSlfFamSrCtzn;
				if (txtHlthInsPremSlfFamSrCtzn != null)
				{
					txtHlthInsPremSlfFamSrCtzn.TextChanged -= value2;
				}
				this._txtHlthInsPremSlfFamSrCtzn = value;
				txtHlthInsPremSlfFamSrCtzn = this._txtHlthInsPremSlfFamSrCtzn;
				if (txtHlthInsPremSlfFamSrCtzn != null)
				{
					txtHlthInsPremSlfFamSrCtzn.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// Paired with txtHealthInsPremSlfFam under txtHealthInsPremSlfFam_TextChanged. This group
		/// has no medical expense box, unlike the senior-citizen groups.
		/// </summary>
		internal virtual TextBox txtPrevHlthChckUpSlfFam
		{
			get
			{
				return this._txtPrevHlthChckUpSlfFam;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtHealthInsPremSlfFam_TextChanged);
				TextBox txtPrevHlthChckUpSlfFam = this._txtPrevHlthChckUpSlfFam;
				if (txtPrevHlthChckUpSlfFam != null)
				{
					txtPrevHlthChckUpSlfFam.TextChanged -= value2;
				}
				this._txtPrevHlthChckUpSlfFam = value;
				txtPrevHlthChckUpSlfFam = this._txtPrevHlthChckUpSlfFam;
				if (txtPrevHlthChckUpSlfFam != null)
				{
					txtPrevHlthChckUpSlfFam.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// Second member of the self-and-family pair; its handler also runs for check-up edits.
		/// </summary>
		internal virtual TextBox txtHealthInsPremSlfFam
		{
			get
			{
				return this._txtHealthInsPremSlfFam;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtHealthInsPremSlfFam_TextChanged);
				TextBox txtHealthInsPremSlfFam = this._txtHealthInsPremSlfFam;
				if (txtHealthInsPremSlfFam != null)
				{
					txtHealthInsPremSlfFam.TextChanged -= value2;
				}
				this._txtHealthInsPremSlfFam = value;
				txtHealthInsPremSlfFam = this._txtHealthInsPremSlfFam;
				if (txtHealthInsPremSlfFam != null)
				{
					txtHealthInsPremSlfFam.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// From here through Label172 the labels are stored only, with no events.
		/// </summary>
		internal virtual Label Label34
		{
			get
			{
				return this._Label34;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label34 = value;
			}
		}

		internal virtual Label Label86
		{
			get
			{
				return this._Label86;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label86 = value;
			}
		}

		internal virtual Label Label95
		{
			get
			{
				return this._Label95;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label95 = value;
			}
		}

		internal virtual Label Label119
		{
			get
			{
				return this._Label119;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label119 = value;
			}
		}

		internal virtual Label Label97
		{
			get
			{
				return this._Label97;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label97 = value;
			}
		}

		internal virtual Label Label107
		{
			get
			{
				return this._Label107;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label107 = value;
			}
		}

		internal virtual Label Label110
		{
			get
			{
				return this._Label110;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label110 = value;
			}
		}

		internal virtual Label Label124
		{
			get
			{
				return this._Label124;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label124 = value;
			}
		}

		internal virtual Label Label158
		{
			get
			{
				return this._Label158;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label158 = value;
			}
		}

		internal virtual Label Label159
		{
			get
			{
				return this._Label159;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label159 = value;
			}
		}

		internal virtual Label Label160
		{
			get
			{
				return this._Label160;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label160 = value;
			}
		}

		internal virtual Label Label167
		{
			get
			{
				return this._Label167;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label167 = value;
			}
		}

		internal virtual Label Label168
		{
			get
			{
				return this._Label168;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label168 = value;
			}
		}

		internal virtual Label Label169
		{
			get
			{
				return this._Label169;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label169 = value;
			}
		}

		internal virtual Label Label170
		{
			get
			{
				return this._Label170;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label170 = value;
			}
		}

		internal virtual Label Label171
		{
			get
			{
				return this._Label171;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label171 = value;
			}
		}

		internal virtual Label Label172
		{
			get
			{
				return this._Label172;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label172 = value;
			}
		}

		/// <summary>
		/// Tab page kept without event wiring; reassigning it does not move its child controls.
		/// </summary>
		internal virtual TabPage TabPage4
		{
			get
			{
				return this._TabPage4;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._TabPage4 = value;
			}
		}

		/// <summary>
		/// Stored only. No TextChanged handler is attached, so edits here run nothing through this
		/// property.
		/// </summary>
		internal virtual TextBox txtReprAadhar
		{
			get
			{
				return this._txtReprAadhar;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtReprAadhar = value;
			}
		}

		internal virtual Label Label175
		{
			get
			{
				return this._Label175;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label175 = value;
			}
		}

		/// <summary>
		/// Stored only, with no handler, in contrast to the 89A salary boxes further down.
		/// </summary>
		internal virtual TextBox txtDeductionUs16
		{
			get
			{
				return this._txtDeductionUs16;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtDeductionUs16 = value;
			}
		}

		internal virtual Label Label176
		{
			get
			{
				return this._Label176;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label176 = value;
			}
		}

		internal virtual Label Label177
		{
			get
			{
				return this._Label177;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label177 = value;
			}
		}

		internal virtual Label Label178
		{
			get
			{
				return this._Label178;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label178 = value;
			}
		}

		/// <summary>
		/// Stored only; no event is hooked.
		/// </summary>
		internal virtual TextBox txtEmailAddressSec
		{
			get
			{
				return this._txtEmailAddressSec;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtEmailAddressSec = value;
			}
		}

		internal virtual Label Label315
		{
			get
			{
				return this._Label315;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label315 = value;
			}
		}

		/// <summary>
		/// Spread control stored without attaching any Advance or Change handler, unlike sprSal89A.
		/// </summary>
		internal virtual FpSpread sprOSAccruDtls
		{
			get
			{
				return this._sprOSAccruDtls;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprOSAccruDtls = value;
			}
		}

		/// <summary>
		/// The sheet is held in its own field. Assigning it does not update sprOSAccruDtls, nor
		/// does assigning the spread update this property, so the two must be kept consistent by
		/// whoever sets them.
		/// </summary>
		internal virtual SheetView sprOSAccruDtls_Sheet1
		{
			get
			{
				return this._sprOSAccruDtls_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprOSAccruDtls_Sheet1 = value;
			}
		}

		/// <summary>
		/// Spread stored with no event wiring.
		/// </summary>
		internal virtual FpSpread sprclauseiv7provisio139iType
		{
			get
			{
				return this._sprclauseiv7provisio139iType;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprclauseiv7provisio139iType = value;
			}
		}

		/// <summary>
		/// Sheet held separately from its spread, as with sprOSAccruDtls_Sheet1.
		/// </summary>
		internal virtual SheetView sprclauseiv7provisio139iType_Sheet1
		{
			get
			{
				return this._sprclauseiv7provisio139iType_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprclauseiv7provisio139iType_Sheet1 = value;
			}
		}

		/// <summary>
		/// Unlike the two senior-citizen combos, no SelectedIndexChanged handler is attached, so
		/// selection changes here trigger nothing through this property.
		/// </summary>
		internal virtual ComboBox cboclauseiv7provisio139i
		{
			get
			{
				return this._cboclauseiv7provisio139i;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._cboclauseiv7provisio139i = value;
			}
		}

		internal virtual Label Label179
		{
			get
			{
				return this._Label179;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label179 = value;
			}
		}

		/// <summary>
		/// One of three 89A boxes routed to txtSal_TextChanged. Edits to the other-notified amount,
		/// the notified amount or the relief amount all run that single handler.
		/// </summary>
		internal virtual TextBox txtSalOthNotified89A
		{
			get
			{
				return this._txtSalOthNotified89A;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtSal_TextChanged);
				TextBox txtSalOthNotified89A = this._txtSalOthNotified89A;
				if (txtSalOthNotified89A != null)
				{
					txtSalOthNotified89A.TextChanged -= value2;
				}
				this._txtSalOthNotified89A = value;
				txtSalOthNotified89A = this._txtSalOthNotified89A;
				if (txtSalOthNotified89A != null)
				{
					txtSalOthNotified89A.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label180
		{
			get
			{
				return this._Label180;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label180 = value;
			}
		}

		/// <summary>
		/// Two handlers travel together here. Both are detached from the old spread before the
		/// field changes and both are attached to the new one, so the spread is never left with
		/// only one of them.
		/// </summary>
		internal virtual FpSpread sprSal89A
		{
			get
			{
				return this._sprSal89A;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Both delegates are built before any detach, so each event's removal and re-add
				// use matching method targets.
				AdvanceEventHandler value2 = new AdvanceEventHandler(this.sprSal89A_Advance);
				ChangeEventHandler value3 = new ChangeEventHandler(this.sprSal89A_Change);
				FpSpread fpSpread = this._sprSal89A;
				if (fpSpread != null)
				{
					// Removed in the same pair as they are added below. Dropping either removal
					// would leave the old spread still raising that event into the form.
					fpSpread.Advance -= value2;
					fpSpread.Change -= value3;
				}
				this._sprSal89A = value;
				fpSpread = this._sprSal89A;
				if (fpSpread != null)
				{
					// Advance is attached first, then Change. A spread assigned here receives both
					// or, when the value is null, neither.
					fpSpread.Advance += value2;
					fpSpread.Change += value3;
				}
			}
		}

		/// <summary>
		/// Sheet stored independently of sprSal89A, with no events.
		/// </summary>
		internal virtual SheetView sprSal89A_Sheet1
		{
			get
			{
				return this._sprSal89A_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprSal89A_Sheet1 = value;
			}
		}

		/// <summary>
		/// Second 89A box on txtSal_TextChanged.
		/// </summary>
		internal virtual TextBox txtSalNotified89A
		{
			get
			{
				return this._txtSalNotified89A;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtSal_TextChanged);
				TextBox txtSalNotified89A = this._txtSalNotified89A;
				if (txtSalNotified89A != null)
				{
					txtSalNotified89A.TextChanged -= value2;
				}
				this._txtSalNotified89A = value;
				txtSalNotified89A = this._txtSalNotified89A;
				if (txtSalNotified89A != null)
				{
					txtSalNotified89A.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label181
		{
			get
			{
				return this._Label181;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label181 = value;
			}
		}

		/// <summary>
		/// Third 89A box on the same handler, so a change in relief runs the same code as a change
		/// in either salary amount.
		/// </summary>
		internal virtual TextBox txtIncreliefus89A
		{
			get
			{
				return this._txtIncreliefus89A;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtSal_TextChanged);
				TextBox txtIncreliefus89A = this._txtIncreliefus89A;
				if (txtIncreliefus89A != null)
				{
					txtIncreliefus89A.TextChanged -= value2;
				}
				this._txtIncreliefus89A = value;
				txtIncreliefus89A = this._txtIncreliefus89A;
				if (txtIncreliefus89A != null)
				{
					txtIncreliefus89A.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// Plain store, like the other labels.
		/// </summary>
		internal virtual Label Label182
		{
			get
			{
				return this._Label182;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label182 = value;
			}
		}
	}
}
