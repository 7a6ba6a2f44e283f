/*
 * Holds part of an ITR-6 return form: wrappers for some of its controls, function-key shortcuts to
 * the toolbar handlers, a close handler, and the import path that loads an ITR-6 JSON file into
 * the form's spread sheets. ImportFromJson parses the file with Newtonsoft.Json and checks that it
 * really holds an ITR6 section. It then passes that ITR6 object by reference through a fixed
 * sequence of per-schedule import methods. Next it fires the change handlers of the tax-payment
 * sheets, imports Part B, and finally writes the IAS detail sheet back to the ITR6IASDetail table
 * for the current assessee and FY. ImportSchedule112A_115AD shows how a schedule's detail list is
 * copied row by row into its sheet.
 */
namespace ElveTra
{
    public partial class frmITR6_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Every wrapper here has the same shape: the getter returns the backing field directly,
        /// and the setter is marked Synchronized, so assigning a control takes the lock on this
        /// form instance while reading it does not.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label479
        {
            get { return _Label479; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label479 = value; }
        }

        internal virtual System.Windows.Forms.Label Label486
        {
            get { return _Label486; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label486 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtActRegsRequired
        {
            get { return _txtActRegsRequired; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtActRegsRequired = value; }
        }

        internal virtual System.Windows.Forms.Label Label485
        {
            get { return _Label485; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label485 = value; }
        }

        internal virtual System.Windows.Forms.Label Label481
        {
            get { return _Label481; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label481 = value; }
        }

        internal virtual System.Windows.Forms.Label Label480
        {
            get { return _Label480; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label480 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtRegNo
        {
            get { return _txtRegNo; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtRegNo = value; }
        }

        internal virtual System.Windows.Forms.MaskedTextBox mskDateOfReg
        {
            get { return _mskDateOfReg; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _mskDateOfReg = value; }
        }

        internal virtual System.Windows.Forms.CheckBox chkprintdate
        {
            get { return _chkprintdate; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _chkprintdate = value; }
        }

        internal virtual System.Windows.Forms.CheckBox ChkuploadITR
        {
            get { return _ChkuploadITR; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _ChkuploadITR = value; }
        }

        /// <summary>
        /// Exposed separately from its sheet view below; the import code in this form reads and
        /// writes cells through sheet views rather than through the spread controls themselves.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread spr115TDPaymentDetails
        {
            get { return _spr115TDPaymentDetails; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _spr115TDPaymentDetails = value; }
        }

        internal virtual FarPoint.Win.Spread.SheetView spr115TDPaymentDetails_Sheet1
        {
            get { return _spr115TDPaymentDetails_Sheet1; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _spr115TDPaymentDetails_Sheet1 = value; }
        }

        internal virtual System.Windows.Forms.Label Label487
        {
            get { return _Label487; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label487 = value; }
        }

        internal virtual System.Windows.Forms.Label Label490
        {
            get { return _Label490; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label490 = value; }
        }

        internal virtual System.Windows.Forms.Label Label489
        {
            get { return _Label489; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label489 = value; }
        }

        internal virtual System.Windows.Forms.Label Label488
        {
            get { return _Label488; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label488 = value; }
        }

        internal virtual System.Windows.Forms.Label Label63
        {
            get { return _Label63; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label63 = value; }
        }

        internal virtual System.Windows.Forms.CheckBox chkEditGCSetoff
        {
            get { return _chkEditGCSetoff; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _chkEditGCSetoff = value; }
        }

        internal virtual System.Windows.Forms.CheckBox chkPDF
        {
            get { return _chkPDF; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _chkPDF = value; }
        }

        /// <summary>
        /// Each close builds a fresh clsReturnFile and reads the file named by the File_No in the
        /// first row of dtAssesseeInfo; that table must hold at least one row, otherwise Rows[0]
        /// throws while the form is closing.
        /// </summary>
        private void frmITR6_FormClosing(object sender, System.Windows.Forms.FormClosingEventArgs e)
        {
            clsReturnFile objRF = new clsReturnFile();
            objRF.ReadFile(ElveTra.TPITRMod1.dtAssesseeInfo.Rows[0]["File_No"].ToString());
        }

        private void cboSec44ABabYesNo_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            // CompareString with textCompare false is an ordinal, case-sensitive match, so only
            // the exact text "Yes" sets the shared flag; any other selection, including "No",
            // leaves strTaxAudit44AB with whatever value it already had.
            if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(cboSec44ABabYesNo.Text, "Yes", false) == 0)
            {
                ElveTra.TPITRMod1.strTaxAudit44AB = "Yes";
            }
        }


        /// <summary>
        /// Maps F2 through F11 to the toolbar handlers in one else-if chain, so at most one handler
        /// runs per key press and every other key is ignored; the key event's own sender and
        /// arguments are forwarded unchanged.
        /// </summary>
        private void frmITR6_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            if (e.KeyCode == System.Windows.Forms.Keys.F2)
            {
                PicFillFrmComputation_Click(sender, e);
            }
            else if (e.KeyCode == System.Windows.Forms.Keys.F3)
            {
                PicSave_Click(sender, e);
            }
            else if (e.KeyCode == System.Windows.Forms.Keys.F4)
            {
                PicValidateData_Click(sender, e);
            }
            else if (e.KeyCode == System.Windows.Forms.Keys.F5)
            {
                PicNonEReturnAckno_Click(sender, e);
            }
            else if (e.KeyCode == System.Windows.Forms.Keys.F6)
            {
                PicGenerateJson_Click(sender, e);
            }
            else if (e.KeyCode == System.Windows.Forms.Keys.F7)
            {
                picValidateJson_Click(sender, e);
            }
            else if (e.KeyCode == System.Windows.Forms.Keys.F8)
            {
                PicPreview_Click(sender, e);
            }
            else if (e.KeyCode == System.Windows.Forms.Keys.F9)
            {
                PicPrint_Click(sender, e);
            }
            else if (e.KeyCode == System.Windows.Forms.Keys.F10)
            {
                PicImportXML_Click(sender, e);
            }
            else if (e.KeyCode == System.Windows.Forms.Keys.F11)
            {
                PicUploadReturn_Click(sender, e);
            }
        }

        /// <summary>
        /// Runs the same handler that F5 triggers, but on the BackgroundWorker's thread rather than
        /// the UI thread, with the DoWorkEventArgs passed in as its EventArgs.
        /// </summary>
        private void bw_DoWork(object sender, System.ComponentModel.DoWorkEventArgs e)
        {
            PicNonEReturnAckno_Click(sender, e);
        }

        /// <summary>
        /// FileName must name a readable file, since ReadAllText throws if it cannot be opened. A
        /// file that parses but has no ITR or ITR.ITR6 section is turned away with a message and
        /// nothing further is imported. Otherwise every import step below runs in the order
        /// written.
        /// </summary>
        private void ImportFromJson(string FileName)
        {
            // Clears this assessee's stored IAS detail rows for the FY before the file is even
            // read, so those rows are already gone when the file is then rejected by the check
            // below.
            ElveTra.TPITRMod1.strsql = "Delete from ITR6IASDetail where AssesseeNo=" + ElveTra.TPITRMod1.intAssesseeNo.ToString() + " and FY='" + ElveTra.TPITRMod1.strFY + "' ";
            ElveTra.Connect.RunSql(ElveTra.TPITRMod1.strsql);

            // The sheet gets five columns before any import runs; the write-back loop at the end
            // reads columns 0 to 3 of it, and the empty case there shrinks it back to two.
            sprIASDetails_Sheet1.ColumnCount = 5;

            BriteRex.API21.ITR6_24MainJson objITRJsonDetail = new BriteRex.API21.ITR6_24MainJson();

            // Malformed JSON throws from DeserializeObject before reaching the check, while a
            // document that is just null yields a null result that the check does catch.
            objITRJsonDetail = Newtonsoft.Json.JsonConvert.DeserializeObject<BriteRex.API21.ITR6_24MainJson>(System.IO.File.ReadAllText(FileName));

            // The || chain is evaluated left to right, so ITR is only read once the root object
            // exists, and ITR6 only once ITR exists.
            if (Microsoft.VisualBasic.Information.IsNothing(objITRJsonDetail) || Microsoft.VisualBasic.Information.IsNothing(objITRJsonDetail.ITR) || Microsoft.VisualBasic.Information.IsNothing(objITRJsonDetail.ITR.ITR6))
            {
                TPITRMod1.ShowErrorMessage("Please select ITR-6 Json file.");
                return;
            }

            // Each step copies ITR6 into a local, passes it by ref and stores it back, so an
            // import method may modify or replace the object and every later step sees its result.
            BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon argITR6 = objITRJsonDetail.ITR.ITR6;
            this.ImportPartA_GEN1(ref argITR6);
            objITRJsonDetail.ITR.ITR6 = argITR6;

            BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon argITR62 = objITRJsonDetail.ITR.ITR6;
            this.ImportPartA_GEN2(ref argITR62);
            objITRJsonDetail.ITR.ITR6 = argITR62;

            BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon argITR63 = objITRJsonDetail.ITR.ITR6;
            this.ImportPARTA_BS(ref argITR63);
            objITRJsonDetail.ITR.ITR6 = argITR63;

            BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon argITR64 = objITRJsonDetail.ITR.ITR6;
            this.ImportPARTA_IndBS(ref argITR64);
            objITRJsonDetail.ITR.ITR6 = argITR64;

            BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon argITR65 = objITRJsonDetail.ITR.ITR6;
            this.ImportPartA_PL(ref argITR65);
            objITRJsonDetail.ITR.ITR6 = argITR65;

            BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon argITR66 = objITRJsonDetail.ITR.ITR6;
            this.ImportPartA_IndPL(ref argITR66);
            objITRJsonDetail.ITR.ITR6 = argITR66;

            BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon argITR67 = objITRJsonDetail.ITR.ITR6;
            this.ImportPartA_OI(ref argITR67);
            objITRJsonDetail.ITR.ITR6 = argITR67;

            BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon argITR68 = objITRJsonDetail.ITR.ITR6;
            this.ImportPARTA_QD_OL(ref argITR68);
            objITRJsonDetail.ITR.ITR6 = argITR68;

            BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon argITR69 = objITRJsonDetail.ITR.ITR6;
            this.ImportVerification(ref argITR69);
            objITRJsonDetail.ITR.ITR6 = argITR69;

            BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon argITR610 = objITRJsonDetail.ITR.ITR6;
            this.ImportScheduleHP(ref argITR610);
            objITRJsonDetail.ITR.ITR6 = argITR610;

            BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon argITR611 = objITRJsonDetail.ITR.ITR6;
            this.ImportScheduleBP(ref argITR611);
            objITRJsonDetail.ITR.ITR6 = argITR611;

            // DPM, DOA, MAT and MATC are the only schedules skipped when absent from the file;
            // every other import method here is called whatever the file contains.
            if (objITRJsonDetail.ITR.ITR6.ScheduleDPM != null)
            {
                BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon argITR612 = objITRJsonDetail.ITR.ITR6;
                this.ImportScheduleDPM(ref argITR612);
                objITRJsonDetail.ITR.ITR6 = argITR612;
            }

            if (objITRJsonDetail.ITR.ITR6.ScheduleDOA != null)
            {
                BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon argITR613 = objITRJsonDetail.ITR.ITR6;
                this.ImportScheduleDOA(ref argITR613);
                objITRJsonDetail.ITR.ITR6 = argITR613;
            }

            BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon argITR614 = objITRJsonDetail.ITR.ITR6;
            this.ImportScheduleDEP_DCG(ref argITR614);
            objITRJsonDetail.ITR.ITR6 = argITR614;

            BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon argITR615 = objITRJsonDetail.ITR.ITR6;
            this.ImportScheduleESR(ref argITR615);
            objITRJsonDetail.ITR.ITR6 = argITR615;

            BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon argITR616 = objITRJsonDetail.ITR.ITR6;
            this.ImportSTCGFor23(ref argITR616);
            objITRJsonDetail.ITR.ITR6 = argITR616;

            BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon argITR617 = objITRJsonDetail.ITR.ITR6;
            this.ImportLTCG23(ref argITR617);
            objITRJsonDetail.ITR.ITR6 = argITR617;

            BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon argITR618 = objITRJsonDetail.ITR.ITR6;
            this.ImportScheduleCG(ref argITR618);
            objITRJsonDetail.ITR.ITR6 = argITR618;

            BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon argITR619 = objITRJsonDetail.ITR.ITR6;
            this.ImportScheduleVDA(ref argITR619);
            objITRJsonDetail.ITR.ITR6 = argITR619;

            BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon argITR620 = objITRJsonDetail.ITR.ITR6;
            this.ImportScheduleOS(ref argITR620);
            objITRJsonDetail.ITR.ITR6 = argITR620;


            BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon argITR622 = objITRJsonDetail.ITR.ITR6;
            this.ImportScheduleCYLA(ref argITR622);
            objITRJsonDetail.ITR.ITR6 = argITR622;

            BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon argITR623 = objITRJsonDetail.ITR.ITR6;
            this.ImportScheduleBFLA(ref argITR623);
            objITRJsonDetail.ITR.ITR6 = argITR623;

            BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon argITR624 = objITRJsonDetail.ITR.ITR6;
            this.ImportScheduleCFL(ref argITR624);
            objITRJsonDetail.ITR.ITR6 = argITR624;

            BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon argITR625 = objITRJsonDetail.ITR.ITR6;
            this.ImportScheduleUD(ref argITR625);
            objITRJsonDetail.ITR.ITR6 = argITR625;
            // After the UD import, an empty first cell in the UD sheet is filled with the current
            // assessment year from strAY, so that row carries a year even when the file supplied
            // none.
            if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(sprSchUD_Sheet1.Cells[0, 0].Text, "", false) == 0)
            {
                sprSchUD_Sheet1.Cells[0, 0].Text =ElveTra. TPITRMod1.strAY;
            }

            BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon argITR626 = objITRJsonDetail.ITR.ITR6;
            this.ImportSchedule10AA(ref argITR626);
            objITRJsonDetail.ITR.ITR6 = argITR626;

            BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon argITR627 = objITRJsonDetail.ITR.ITR6;
            this.ImportSchedule80G_80RA_80GGA(ref argITR627);
            objITRJsonDetail.ITR.ITR6 = argITR627;

            BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon argITR628 = objITRJsonDetail.ITR.ITR6;
            this.ImportSchedule80GGC_80IAC_80LA(ref argITR628);
            objITRJsonDetail.ITR.ITR6 = argITR628;

            BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon argITR629 = objITRJsonDetail.ITR.ITR6;
            this.ImportSchedule80_IA(ref argITR629);
            objITRJsonDetail.ITR.ITR6 = argITR629;

            BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon argITR630 = objITRJsonDetail.ITR.ITR6;
            this.ImportSchedule80_IB(ref argITR630);
            objITRJsonDetail.ITR.ITR6 = argITR630;

            BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon argITR631 = objITRJsonDetail.ITR.ITR6;
            this.ImportSchedule80_IC(ref argITR631);
            objITRJsonDetail.ITR.ITR6 = argITR631;

            BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon argITR632 = objITRJsonDetail.ITR.ITR6;
            this.ImportScheduleVIA(ref argITR632);
            objITRJsonDetail.ITR.ITR6 = argITR632;

            BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon argITR633 = objITRJsonDetail.ITR.ITR6;
            this.ImportScheduleSI(ref argITR633);
            objITRJsonDetail.ITR.ITR6 = argITR633;

            BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon argITR634 = objITRJsonDetail.ITR.ITR6;
            this.ImportScheduleEI_IF(ref argITR634);
            objITRJsonDetail.ITR.ITR6 = argITR634;

            BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon argITR635 = objITRJsonDetail.ITR.ITR6;
            this.ImportScheduleIT_TDS2_TDS3_TCS_PTI(ref argITR635);
            objITRJsonDetail.ITR.ITR6 = argITR635;

            if (objITRJsonDetail.ITR.ITR6.ScheduleMAT != null)
            {
                BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon argITR636 = objITRJsonDetail.ITR.ITR6;
                this.ImportScheduleMAT(ref argITR636);
                objITRJsonDetail.ITR.ITR6 = argITR636;
            }

            if (objITRJsonDetail.ITR.ITR6.ScheduleMATC != null)
            {
                BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon argITR637 = objITRJsonDetail.ITR.ITR6;
                this.ImportScheduleMATC(ref argITR637);
                objITRJsonDetail.ITR.ITR6 = argITR637;
            }

            BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon argITR638 = objITRJsonDetail.ITR.ITR6;
            this.ImportBBS_TPSA(ref argITR638);
            objITRJsonDetail.ITR.ITR6 = argITR638;

            BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon argITR639 = objITRJsonDetail.ITR.ITR6;
            this.ImportSchedule115TD(ref argITR639);
            objITRJsonDetail.ITR.ITR6 = argITR639;

            BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon argITR640 = objITRJsonDetail.ITR.ITR6;
            this.ImportScheduleFSI(ref argITR640);
            objITRJsonDetail.ITR.ITR6 = argITR640;

            BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon argITR641 = objITRJsonDetail.ITR.ITR6;
            this.ImportScheduleFA(ref argITR641);
            objITRJsonDetail.ITR.ITR6 = argITR641;

            BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon argITR642 = objITRJsonDetail.ITR.ITR6;
            this.ImportScheduleGST(ref argITR642);
            objITRJsonDetail.ITR.ITR6 = argITR642;

            BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon argITR643 = objITRJsonDetail.ITR.ITR6;
            this.ImportScheduleFD(ref argITR643);
            objITRJsonDetail.ITR.ITR6 = argITR643;
            BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon argITR644 = objITRJsonDetail.ITR.ITR6;
            this.ImportScheduleSH_AL(ref argITR644);
            objITRJsonDetail.ITR.ITR6 = argITR644;

            BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon argITR645 = objITRJsonDetail.ITR.ITR6;
            this.ImportSchedule112A_115AD(ref argITR645);
            objITRJsonDetail.ITR.ITR6 = argITR645;

            // Each handler is invoked directly with a new sender object and a ChangeEventArgs for
            // cell 0,0 of a fresh SpreadView wrapping its sheet, as if that cell had just been
            // edited. They run after all schedules are loaded and before the two Part B imports.
            this.sprIncChargebleIT3_Change(new object(), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprIncChargebleIT3), 0, 0));
            this.sprAdvanceTax_Change(new object(), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprAdvanceTax), 0, 0));
            this.sprTDS16A_Change(new object(), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTDS16A), 0, 0));
            this.sprTDS26QB_Change(new object(), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTDS26QB), 0, 0));
            this.sprTCS_Change(new object(), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTCS), 0, 0));

            // Part B is imported last, total income first and then the tax computed on it, after
            // every schedule and the handler calls above.
            BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon argITR646 = objITRJsonDetail.ITR.ITR6;
            this.ImportPartB_TI(ref argITR646);
            objITRJsonDetail.ITR.ITR6 = argITR646;

            BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon argITR647 = objITRJsonDetail.ITR.ITR6;
            this.ImportPartB_TTI(ref argITR647);
            objITRJsonDetail.ITR.ITR6 = argITR647;

            // When the IAS sheet holds no data rows after the import, nothing is written to the
            // table and the sheet is reset instead.
            if (sprIASDetails_Sheet1.NonEmptyRowCount > 0)
            {
                // Deletes again right before inserting, so the table ends up holding exactly the
                // rows the sheet shows after the import, with no duplicates from an earlier save.
                ElveTra.TPITRMod1.strsql = "Delete from ITR6IASDetail where AssesseeNo=" + ElveTra.TPITRMod1.intAssesseeNo.ToString() + " and FY='" + ElveTra.TPITRMod1.strFY + "'";
                ElveTra.Connect.RunSql(ElveTra.TPITRMod1.strsql);
                // The select runs straight after the delete, so the returned table starts with no
                // rows; the loop adds one new row per sheet row, and UpdateDataSet is given the
                // same select to write them.
                ElveTra.TPITRMod1.strsql = "Select * from ITR6IASDetail where AssesseeNo=" + ElveTra.TPITRMod1.intAssesseeNo.ToString() + " and FY='" + ElveTra.TPITRMod1.strFY + "'";
                var table = Connect.GetTable(ElveTra.TPITRMod1.strsql);

                // Bounds are held as short, and the loop runs from row 0 through NonEmptyRowCount
                // - 1 inclusive; with 3 data rows, loopTo is 2 and rows 0, 1 and 2 are saved.
                var loopTo = (short)(sprIASDetails_Sheet1.NonEmptyRowCount - 1);
                short i;
                for (i = 0; i <= loopTo; i++)
                {
                    var row = table.NewRow();
                    row["AssesseeNo"] = ElveTra.TPITRMod1.intAssesseeNo.ToString();
                    row["FY"] = ElveTra.TPITRMod1.strFY;
                    // Sheet columns map as 0 description, 1 amount, 2 header and 3 account type;
                    // "Discription" is the table's own column name and must match it exactly.
                    row["Header"] = sprIASDetails_Sheet1.Cells[i, 2].Text;
                    row["AccountType"] = sprIASDetails_Sheet1.Cells[i, 3].Text;
                    row["Discription"] = sprIASDetails_Sheet1.Cells[i, 0].Text;
                    // Val takes the leading number from the cell's value and gives 0 when there is
                    // none, so a blank or non-numeric amount is stored as 0.
                    row["Amount"] = Microsoft.VisualBasic.Conversion.Val(sprIASDetails_Sheet1.Cells[i, 1].Value);
                    table.Rows.Add(row);
                }
                Connect.UpdateDataSet(ElveTra.TPITRMod1.strsql, table);
            }
            else
            {
                // With no IAS data the sheet is cut back to two columns, and setting RowCount to 0
                // before 2 discards every existing cell, so exactly two empty rows remain.
                sprIASDetails_Sheet1.Columns.Count = 2;
                sprIASDetails_Sheet1.RowCount = 0;
                sprIASDetails_Sheet1.RowCount = 2;
            }
        }

        /// <summary>
        /// For each of the two schedules, provided the schedule and its detail list are both
        /// present, one sheet row is filled per list entry in list order. Columns 0 to 13 take the
        /// entry's fields from ShareOnOrBefore through Balance. The ISIN code and name go in as
        /// Text and every other field as Value, and rows below the last imported entry are left
        /// untouched.
        /// </summary>
        private void ImportSchedule112A_115AD(ref BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.Schedule112A))
            {
                // i is set to 0 only inside the 112A branch, so row writing starts at the top of
                // the sheet; the 115AD part resets it again below.
                i = 0;
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.Schedule112A.Schedule112ADtls))
                {
                    foreach (var obj112A in ITR6.Schedule112A.Schedule112ADtls)
                    {
                        // The sheet grows by one row whenever the write index reaches its last
                        // row, keeping a blank row under the data: with RowCount 3, entries 0 and
                        // 1 fit, entry 2 raises RowCount to 4, and row 3 stays empty.
                        if (i >= sprCG112A_Sheet1.RowCount - 1)
                        {
                            var argSheet1 = sprCG112A_Sheet1;
                            argSheet1.RowCount += 1;
                        }
                        sprCG112A_Sheet1.Cells[i, 0].Value = obj112A.ShareOnOrBefore;
                        sprCG112A_Sheet1.Cells[i, 1].Text = obj112A.ISINCode;
                        sprCG112A_Sheet1.Cells[i, 2].Text = obj112A.ShareUnitName;
                        sprCG112A_Sheet1.Cells[i, 3].Value = obj112A.NumSharesUnits;
                        sprCG112A_Sheet1.Cells[i, 4].Value = obj112A.SalePricePerShareUnit;
                        sprCG112A_Sheet1.Cells[i, 5].Value = obj112A.TotSaleValue;
                        sprCG112A_Sheet1.Cells[i, 6].Value = obj112A.CostAcqWithoutIndx;
                        sprCG112A_Sheet1.Cells[i, 7].Value = obj112A.AcquisitionCost;
                        sprCG112A_Sheet1.Cells[i, 8].Value = obj112A.LTCGBeforelower6and11;
                        sprCG112A_Sheet1.Cells[i, 9].Value = obj112A.FairMktValuePerShareunit;
                        sprCG112A_Sheet1.Cells[i, 10].Value = obj112A.TotFairMktValueCapAst;
                        sprCG112A_Sheet1.Cells[i, 11].Value = obj112A.ExpExclCnctTransfer;
                        sprCG112A_Sheet1.Cells[i, 12].Value = obj112A.TotalDeductions;
                        sprCG112A_Sheet1.Cells[i, 13].Value = obj112A.Balance;
                        i += 1;
                    }
                }
            }
            // Called with a null sender and null arguments whether or not any 112A rows were
            // written, so the handler must accept nulls; it runs once for the whole import rather
            // than once per cell.
            sprCG112A_Change(null, null);

            // Reset outside the 115AD check, unlike the 112A case, so i is 0 here even when
            // Schedule112A was absent and never touched it.
            i = 0;
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.Schedule115AD))
            {
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.Schedule115AD.Schedule115ADDtls))
                {
                    foreach (var obj115AD in ITR6.Schedule115AD.Schedule115ADDtls)
                    {
                        // Same growth rule as for 112A, applied to the 115AD sheet: one extra row
                        // is added whenever the write index reaches its last row.
                        if (i >= sprCG115AD_Sheet1.RowCount - 1)
                        {
                            var argSheet1 = sprCG115AD_Sheet1;
                            argSheet1.RowCount += 1;
                        }
                        sprCG115AD_Sheet1.Cells[i, 0].Value = obj115AD.ShareOnOrBefore;
                        sprCG115AD_Sheet1.Cells[i, 1].Text = obj115AD.ISINCode;
                        sprCG115AD_Sheet1.Cells[i, 2].Text = obj115AD.ShareUnitName;
                        sprCG115AD_Sheet1.Cells[i, 3].Value = obj115AD.NumSharesUnits;
                        sprCG115AD_Sheet1.Cells[i, 4].Value = obj115AD.SalePricePerShareUnit;
                        sprCG115AD_Sheet1.Cells[i, 5].Value = obj115AD.TotSaleValue;
                        sprCG115AD_Sheet1.Cells[i, 6].Value = obj115AD.CostAcqWithoutIndx;
                        sprCG115AD_Sheet1.Cells[i, 7].Value = obj115AD.AcquisitionCost;
                        sprCG115AD_Sheet1.Cells[i, 8].Value = obj115AD.LTCGBeforelower6and11;
                        sprCG115AD_Sheet1.Cells[i, 9].Value = obj115AD.FairMktValuePerShareunit;
                        sprCG115AD_Sheet1.Cells[i, 10].Value = obj115AD.TotFairMktValueCapAst;
                        sprCG115AD_Sheet1.Cells[i, 11].Value = obj115AD.ExpExclCnctTransfer;
                        sprCG115AD_Sheet1.Cells[i, 12].Value = obj115AD.TotalDeductions;
                        sprCG115AD_Sheet1.Cells[i, 13].Value = obj115AD.Balance;
                        i += 1;
                    }
                }
            }
            // As with 112A, the 115AD sheet's change handler runs once with nulls after the loop,
            // even when the file had no 115AD schedule at all.
            sprCG115AD_Change(null, null);


        }
    }
}
