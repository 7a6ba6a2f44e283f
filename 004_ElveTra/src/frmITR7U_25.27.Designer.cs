namespace ElveTra {
    using System;
    using System.Runtime.CompilerServices;
    using System.Windows.Forms;
    using FarPoint.Win.Spread;
    using FarPoint.Win.Spread.CellType;
    using Microsoft.VisualBasic;
    using Microsoft.VisualBasic.CompilerServices;
    
    
    public partial class frmITR7U_25 : System.Windows.Forms.Form {

        private void ClassificationCode(short intR) {
            string[] ItemList;
            FarPoint.Win.Spread.CellType.ComboBoxCellType objComboBxType;
            switch (Convert.ToString(this.sprProjectOrInstDtls_Sheet1.Cells[intR, 1].Text)) {
                case "CHARITABLERELIGIOUS":
                    ItemList = new string[] {
                            "Relief of the poor-iA", 
                            "Education-iB", 
                            "Medical Relief-iC", 
                            "Preservation of environment including watersheds, forests and  wildlife-iD", 
                            "Preservation of monuments or places or objects of artistic or historic interest-iE", 
                            "Object of general public utility-iF", 
                            "YOGA-YOGA", 
                            "Religious-RELIGIOUS"};
                    break;
                case "RESEARCH":
                    ItemList = new string[] {
                            "Scientific Research-iiiA", 
                            "Social Research-iiiB", 
                            "Statistical research-iiiC", 
                            "Any other research-iiiD"};
                    break;
                case "NEWSAGENCY":
                    ItemList = new string[] {
                            "News Agency-NEWSAGENCY"};
                    break;
                case "PROFESSIONALBODIES":
                    ItemList = new string[] {
                            "Law-vA", 
                            "Medicine-vB", 
                            "Accountancy-vC", 
                            "Engineering-vD", 
                            "Architecture-vE", 
                            "Company secretaries-vF", 
                            "Chemistry-vG", 
                            "Materials management-vH", 
                            "Town planning-vI", 
                            "Any other profession-vJ"};
                    break;
                case "TRADEUNION":
                    ItemList = new string[] {
                            "Trade union-TRADEUNION"};
                    break;
                case "POLITICAL":
                    ItemList = new string[] {
                            "Political party-POLITICAL_PARTY"};
                    break;
                case "ELECTORALTRUST":
                    ItemList = new string[] {
                            "Electoral trust-ELECTORALTRUST"};
                    break;
                case "OTHERS":
                    ItemList = new string[] {
                            "Specified income arising to a body/authority/Board/Trust/Commission u/s 1046-ixA", 
                            "Infrastructure Debt fund u/s 1047-ixB", 
                            "Any other-OTH"};
                    break;
                default:
                    ItemList = null;
                    break;
            }
            objComboBxType = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
            objComboBxType.ListWidth = 0;
            objComboBxType.MaxDrop = 15;
            objComboBxType.Editable = true;
            this.sprProjectOrInstDtls_Sheet1.Cells[intR, 2].Text = "";
            objComboBxType.Items = ItemList;
            this.sprProjectOrInstDtls_Sheet1.Cells[intR, 2].CellType = objComboBxType;
        }
        
        private string GetProjectCode(string strCode) {
            string sReturnValue;
            if (Operators.CompareString(strCode, "iA", false) == 0) {
                sReturnValue = "Relief of the poor-iA";
            }
            else if (Operators.CompareString(strCode, "iB", false) == 0) {
                sReturnValue = "Education-iB";
            }
            else if (Operators.CompareString(strCode, "iC", false) == 0) {
                sReturnValue = "Medical Relief-iC";
            }
            else if (Operators.CompareString(strCode, "iD", false) == 0) {
                sReturnValue = "Preservation of environment including watersheds, forests and  wildlife-iD";
            }
            else if (Operators.CompareString(strCode, "iE", false) == 0) {
                sReturnValue = "Preservation of monuments or places or objects of artistic or historic interest-iE";
            }
            else if (Operators.CompareString(strCode, "iF", false) == 0) {
                sReturnValue = "Object of general public utility-iF";
            }
            else if (Operators.CompareString(strCode, "iG", false) == 0) {
                sReturnValue = "Development of khadi or village industries-iG";
            }
            else if (Operators.CompareString(strCode, "RELIGIOUS", false) == 0) {
                sReturnValue = "Religious-RELIGIOUS";
            }
            else if (Operators.CompareString(strCode, "iiiA", false) == 0) {
                sReturnValue = "Scientific Research-iiiA";
            }
            else if (Operators.CompareString(strCode, "iiiB", false) == 0) {
                sReturnValue = "Social Research-iiiB";
            }
            else if (Operators.CompareString(strCode, "iiiC", false) == 0) {
                sReturnValue = "Statistical research-iiiC";
            }
            else if (Operators.CompareString(strCode, "iiiD", false) == 0) {
                sReturnValue = "Any other research-iiiD";
            }
            else if (Operators.CompareString(strCode, "NEWSAGENCY", false) == 0) {
                sReturnValue = "News Agency-NEWSAGENCY";
            }
            else if (Operators.CompareString(strCode, "vA", false) == 0) {
                sReturnValue = "Law-vA";
            }
            else if (Operators.CompareString(strCode, "vB", false) == 0) {
                sReturnValue = "Medicine-vB";
            }
            else if (Operators.CompareString(strCode, "vC", false) == 0) {
                sReturnValue = "Accountancy-vC";
            }
            else if (Operators.CompareString(strCode, "vD", false) == 0) {
                sReturnValue = "Engineering-vD";
            }
            else if (Operators.CompareString(strCode, "vE", false) == 0) {
                sReturnValue = "Architecture-vE";
            }
            else if (Operators.CompareString(strCode, "vF", false) == 0) {
                sReturnValue = "Company secretaries-vF";
            }
            else if (Operators.CompareString(strCode, "vG", false) == 0) {
                sReturnValue = "Chemistry-vG";
            }
            else if (Operators.CompareString(strCode, "vH", false) == 0) {
                sReturnValue = "Materials management-vH";
            }
            else if (Operators.CompareString(strCode, "vI", false) == 0) {
                sReturnValue = "Town planning-vI";
            }
            else if (Operators.CompareString(strCode, "vJ", false) == 0) {
                sReturnValue = "Any other profession-vJ";
            }
            else if (Operators.CompareString(strCode, "TRADEUNION", false) == 0) {
                sReturnValue = "Trade union-TRADEUNION";
            }
            else if (Operators.CompareString(strCode, "POLITICAL_PARTY", false) == 0) {
                sReturnValue = "Political party-POLITICAL_PARTY";
            }
            else if (Operators.CompareString(strCode, "ELECTORALTRUST", false) == 0) {
                sReturnValue = "Electoral trust-ELECTORALTRUST";
            }
            else if (Operators.CompareString(strCode, "ixA", false) == 0) {
                sReturnValue = "Specified income arising to a body/authority/Board/Trust/Commission u/s 1046-ixA";
            }
            else if (Operators.CompareString(strCode, "ixB", false) == 0) {
                sReturnValue = "Infrastructure Debt fund u/s 1047-ixB";
            }
            else if (Operators.CompareString(strCode, "OTH", false) == 0) {
                sReturnValue = "Any Other-OTH";
            }
            else {
                sReturnValue = null;
            }
            return sReturnValue;
        }

        private void sprDtlsSHEndPreviousYearUC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e) {
            if (e.AdvanceNext) {
                this.sprDtlsSHEndPreviousYearUC_Sheet1.RowCount = (this.sprDtlsSHEndPreviousYearUC_Sheet1.RowCount + 1);
            }
        }
        
        private void sprDtlsEquityShareEndPrvYr_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e) {
            if (e.AdvanceNext) {
                this.sprDtlsEquityShareEndPrvYr_Sheet1.RowCount = (this.sprDtlsEquityShareEndPrvYr_Sheet1.RowCount + 1);
            }
        }
        
        private void sprSHDtlsAnyTimePrevYearUC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e) {
            if (e.AdvanceNext) {
                this.sprSHDtlsAnyTimePrevYearUC_Sheet1.RowCount = (this.sprSHDtlsAnyTimePrevYearUC_Sheet1.RowCount + 1);
            }
        }
        
        private void sprRegApprUnderITADtls_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e) {
            if (e.AdvanceNext) {
                this.sprRegApprUnderITADtls_Sheet1.RowCount = (this.sprRegApprUnderITADtls_Sheet1.RowCount + 1);
            }
        }
        
        private void sprRegApprUnderOthITADtls_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e) {
            if (e.AdvanceNext) {
                this.sprRegApprUnderOthITADtls_Sheet1.RowCount = (this.sprRegApprUnderOthITADtls_Sheet1.RowCount + 1);
            }
        }

        private void sprFirm_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e) {
            if (e.AdvanceNext) {
                this.sprFirm_Sheet1.RowCount = (this.sprFirm_Sheet1.RowCount + 1);
            }
        }

        private void sprUnlisted_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e) {
            if (e.AdvanceNext) {
                this.sprUnlisted_Sheet1.RowCount = (this.sprUnlisted_Sheet1.RowCount + 1);
            }
        }

        private void sprBankForeign_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e) {
            if (e.AdvanceNext) {
                this.sprBankForeign_Sheet1.RowCount = (this.sprBankForeign_Sheet1.RowCount + 1);
            }
        }
        
        private void sprSchduleIE3_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e) {
            if (e.AdvanceNext) {
                this.sprSchduleIE3_Sheet1.RowCount = (this.sprSchduleIE3_Sheet1.RowCount + 1);
            }
        }
        
        private void sprSchduleIE4_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e) {
            if (e.AdvanceNext) {
                this.sprSchduleIE4_Sheet1.RowCount = (this.sprSchduleIE4_Sheet1.RowCount + 1);
            }
        }
        
        private void sprOSOther_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e) {
            if (e.AdvanceNext) {
                this.sprOSOther_Sheet1.RowCount = (this.sprOSOther_Sheet1.RowCount + 1);
            }
        }

		private void sprBusinessActivity_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e) {
            if (e.AdvanceNext) {
                this.sprBusinessActivity_Sheet1.RowCount = (this.sprBusinessActivity_Sheet1.RowCount + 1);
            }
        }

        private void sprITRDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e) {
            if (e.AdvanceNext) {
                this.sprITRDetails_Sheet1.RowCount = (this.sprITRDetails_Sheet1.RowCount + 1);
            }
        }

        private void btnSchAI_Click(object sender, EventArgs e) {
            this.TabPage11.Controls.Add(this.grbITRDetails);
            this.grbITRDetails.BringToFront();
            this.grbITRDetails.Visible = true;
            this.ITRDetailsTag = "AI_OthInc";
            this.ITRDetailsSheet();
        }

        private void cboReturnFurnished_SelectedIndexChanged(object sender, EventArgs e) {
            this.ListExemptionClaimed(this.cboReturnFurnished.Text);
        }

        private void txtGrossTaxLiability_TextChanged(object sender, EventArgs e) {
            this.txtNetTaxLiability.Text = Conversions.ToString((Conversion.Val(this.txtGrossTaxLiability.Text) - Conversion.Val(this.txtTotalRelief.Text)));
        }

        private void sprDtlsSHEndPreviousYearUC_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e) {
            TPITRMod1.activeSpread = this.sprDtlsSHEndPreviousYearUC;
        }

        private void sprDtlsEquityShareEndPrvYr_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e) {
            TPITRMod1.activeSpread = this.sprDtlsEquityShareEndPrvYr;
        }

        private void sprSHDtlsAnyTimePrevYearUC_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e) {
            TPITRMod1.activeSpread = this.sprSHDtlsAnyTimePrevYearUC;
        }

        private void sprSchITR2FA2_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e) {
            string strVal = "";
            if (sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text.Contains("-")) {
                strVal = sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text;
                sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(strVal, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[0]);

                sprSchITR2FA2_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(strVal, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[1]); ;
            }
            sprSchITR2FA2_Sheet1.SetActiveCell(e.Row, 2);
        }

        private void sprSchITR2FA3_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e) {
            string strVal = "";
            if (sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text.Contains("-")) {
                strVal = sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text;
                sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(strVal, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[0]);

                sprSchITR2FA3_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(strVal, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[1]); ;
            }
            sprSchITR2FA3_Sheet1.SetActiveCell(e.Row, 2);
        }

        private void sprSchITR2FA4_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e) {
            string strVal = "";
            if (sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text.Contains("-")) {
                strVal = sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text;
                sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(strVal, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[0]);

                sprSchITR2FA4_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(strVal, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[1]); ;
            }
            sprSchITR2FA4_Sheet1.SetActiveCell(e.Row, 2);
        }

        private void sprExmptIncomeUS1023C_MouseHover(object sender, EventArgs e) {
            TPITRMod1.activeSpread = this.sprExmptIncomeUS1023C;
        }

        private void txtFMVTotTrustInst_TextChanged(object sender, EventArgs e) {
            this.txtNetValAsst.Text = Conversions.ToString((Conversion.Val(this.txtFMVTotTrustInst.Text) - Conversion.Val(this.txtLessTotLiaTrustInst.Text)));
        }

        private void txtFMVAsstAcqrdRfrdSec101_TextChanged(object sender, EventArgs e) {
            this.txtFMVTotal.Text = Conversions.ToString(((Conversion.Val(this.txtFMVAsstAcqrdRfrdSec101.Text) + Conversion.Val(this.txtFMVAsstAcqPeriodFromDateCrtn.Text)) + Conversion.Val(this.txtFMVAsstTrnfsrdSec115TD2.Text)));
        }

        private void txtNetValAsst_TextChanged(object sender, EventArgs e) {
            this.txtAccretedIncomeSection115TD.Text = Conversions.ToString(((Conversion.Val(this.txtNetValAsst.Text) - Conversion.Val(this.txtFMVTotal.Text)) - Conversion.Val(this.txtLiabilityRespectofAsset4Above.Text)));
        }

        private void txtAddIncPay115TDMarginalRate_TextChanged(object sender, EventArgs e) {
            this.txtAddIncIntstPayb.Text = Conversions.ToString((Conversion.Val(this.txtAddIncPay115TDMarginalRate.Text) + Conversion.Val(this.txtInterestPayable115TE.Text)));
        }


        private void sprSchITR2FAA_Enter(object sender, EventArgs e) {
            MaximiseSpread(sprSchITR2FAA);
		}

		private void sprSchITR2FAA_Leave(object sender, EventArgs e) {
            MinimisedSprad(sprSchITR2FAA);
		}

		private void sprSchITR2FAb_Enter(object sender, EventArgs e) {
            MaximiseSpread(sprITR2SchFAB);
		}

		private void sprSchITR2FAb_Leave(object sender, EventArgs e) {
            MinimisedSprad(sprITR2SchFAB);
		}

		private void sprSchITR2FAC_Enter(object sender, EventArgs e) {
            MaximiseSpread(sprITR2SchFAC);
		}

		private void sprSchITR2FAC_Leave(object sender, EventArgs e) {
            MinimisedSprad(sprITR2SchFAC);
		}

		private void sprSchITR2FAD_Enter(object sender, EventArgs e) {
            MaximiseSpread(sprITR2SchFAD);
		}

		private void sprSchITR2FAD_Leave(object sender, EventArgs e) {
            MinimisedSprad(sprITR2SchFAD);
		}

		private void sprSchITR2FAE_Enter(object sender, EventArgs e) {
            MaximiseSpread(sprITR2SchFAE);
		}

		private void sprSchITR2FAE_Leave(object sender, EventArgs e) {
            MinimisedSprad(sprITR2SchFAE);
		}

		private void sprSchITR2FAF_Enter(object sender, EventArgs e) {
            MaximiseSpread(sprITR2SchFAF);
		}

		private void sprSchITR2FAF_Leave(object sender, EventArgs e) {
            MinimisedSprad(sprITR2SchFAF);
		}

		private void sprSchITR2FAG_Enter(object sender, EventArgs e) {
            MaximiseSpread(sprITR2SchFAG);
		}

		private void sprSchITR2FAG_Leave(object sender, EventArgs e) {
            MinimisedSprad(sprITR2SchFAG);
		}

		private void sprSchITR2FA2_Enter(object sender, EventArgs e) {
            MaximiseSpread(sprSchITR2FA2);
		}

		private void sprSchITR2FA2_Leave(object sender, EventArgs e) {
            MinimisedSprad(sprSchITR2FA2);
		}

		private void sprSchITR2FA3_Enter(object sender, EventArgs e) {
            MaximiseSpread(sprSchITR2FA3);
		}

		private void sprSchITR2FA3_Leave(object sender, EventArgs e) {
            MinimisedSprad(sprSchITR2FA3);
		}

		private void sprSchITR2FA4_Enter(object sender, EventArgs e) {
            MaximiseSpread(sprSchITR2FA4);
		}

		private void sprSchITR2FA4_Leave(object sender, EventArgs e) {
            MinimisedSprad(sprSchITR2FA4);
		}

		private void sprOSPTI_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e) {
            short i;
            txtOS_SI_PassIncome.Text = Conversions.ToString(0);
            int loopTo = (short)(sprOSPTI_Sheet1.NonEmptyRowCount - 1);
            for (i = 0; i <= loopTo; i += 1)
                txtOS_SI_PassIncome.Text = Conversions.ToString(Conversion.Val(txtOS_SI_PassIncome.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSPTI_Sheet1.Cells[i, 1].Value)));
        }

		private void sprSch115TDetail_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e) {
            short i;
            txtTaxIntstPaid.Text = Conversions.ToString(0);
            int loopTo = (short)(sprSch115TDetail_Sheet1.NonEmptyRowCount - 1);
            for (i = 0; i <= loopTo; i += 1)
                txtTaxIntstPaid.Text = Conversions.ToString(Conversion.Val(txtTaxIntstPaid.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSch115TDetail_Sheet1.Cells[i, 4].Value)));
        }

        private void sprOSSI_MouseDown(object sender, MouseEventArgs e) {
            TPITRMod1.activeSpread = sprOSSI;
        }

        private void sprOSPTI_MouseDown(object sender, MouseEventArgs e) {
            TPITRMod1.activeSpread = sprOSPTI;
        }

        private void sprOS2_MouseDown(object sender, MouseEventArgs e) {
            TPITRMod1.activeSpread = sprOS2;
        }
        private void txtAggregateBTI17_TextChanged(object sender, System.EventArgs e) {
            if (blnMMR == true)
                Applicability_PartBTIB1();
        }

        private bool GenerateJSon(string strFileName)
        {
            bool GenerateJSon = false;
            BriteRex.API21.ITR7U_25MainJson MainJson = new BriteRex.API21.ITR7U_25MainJson();
            MainJson.ITR = new BriteRex.API21.ITR7U_25MainJson.ITRJson();
            MainJson.ITR.ITR7 = new BriteRex.API21.ITR7U_25MainJson.ITR7Json();
            MainJson.ITR.ITR7.CreationInfo = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.CreationInfoJson();
            MainJson.ITR.ITR7.CreationInfo.SWVersionNo = Application.ProductVersion.ToString();
            MainJson.ITR.ITR7.CreationInfo.SWCreatedBy = TPITRMod1.strSWID;
            MainJson.ITR.ITR7.CreationInfo.JSONCreatedBy = TPITRMod1.strSWID;
            MainJson.ITR.ITR7.CreationInfo.JSONCreationDate = DateTime.Today.ToString("yyyy-MM-dd");
            if(!String.IsNullOrEmpty(txtIntermediaryCity.Text.Trim()))
            {
                MainJson.ITR.ITR7.CreationInfo.IntermediaryCity = txtIntermediaryCity.Text.Trim();
            }
            else
            {
                MainJson.ITR.ITR7.CreationInfo.IntermediaryCity = "Delhi";
            }
            
            MainJson.ITR.ITR7.CreationInfo.Digest = "-";
            MainJson.ITR.ITR7.Form_ITR7 = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.Form_ITR7Json();
            MainJson.ITR.ITR7.Form_ITR7.FormName = "ITR-7";
            MainJson.ITR.ITR7.Form_ITR7.Description = "Enter details of IT return form";
            MainJson.ITR.ITR7.Form_ITR7.AssessmentYear = Strings.Left(TPITRMod1.strAY, 4);
            MainJson.ITR.ITR7.Form_ITR7.SchemaVer = "Ver1.0";
            MainJson.ITR.ITR7.Form_ITR7.FormVer = "Ver1.0";
            BriteRex.API21.ITR7U_25MainJson.ITR7Json objITR7Json = MainJson.ITR.ITR7;
            GeneratePartA_GEN1(ref objITR7Json);
            MainJson.ITR.ITR7 = objITR7Json;
            objITR7Json = MainJson.ITR.ITR7;
            GeneratePartA_GEN2(ref objITR7Json);
            MainJson.ITR.ITR7 = objITR7Json;
            objITR7Json = MainJson.ITR.ITR7;
            GenerateSchedule_I_D_J(ref objITR7Json);
            MainJson.ITR.ITR7 = objITR7Json;
            objITR7Json = MainJson.ITR.ITR7;
            GeneratePatA_BS(ref objITR7Json);
            MainJson.ITR.ITR7 = objITR7Json;
            objITR7Json = MainJson.ITR.ITR7;
            GenerateSchedule_R(ref objITR7Json);
            MainJson.ITR.ITR7 = objITR7Json;
            objITR7Json = MainJson.ITR.ITR7;
            GenerateSchedule_LA_ET_VC(ref objITR7Json);
            MainJson.ITR.ITR7 = objITR7Json;
            objITR7Json = MainJson.ITR.ITR7;
            GenerateSchedule_AI_ER_EC(ref objITR7Json);
            MainJson.ITR.ITR7 = objITR7Json;
            objITR7Json = MainJson.ITR.ITR7;
            GenerateSchedule_A(ref objITR7Json);
            MainJson.ITR.ITR7 = objITR7Json;
            objITR7Json = MainJson.ITR.ITR7;
            GenerteScheduleIE_1_2_3_4(ref objITR7Json);
            MainJson.ITR.ITR7 = objITR7Json;
            objITR7Json = MainJson.ITR.ITR7;
            GenerteScheduleHP(ref objITR7Json);
            MainJson.ITR.ITR7 = objITR7Json;
            objITR7Json = MainJson.ITR.ITR7;
            GenerteScheduleCG(ref objITR7Json);
            MainJson.ITR.ITR7 = objITR7Json;
            objITR7Json = MainJson.ITR.ITR7;
            GenerateScheduleVDA(ref objITR7Json);
            MainJson.ITR.ITR7 = objITR7Json;
            objITR7Json = MainJson.ITR.ITR7;
            GenerateScheduleOS(ref objITR7Json);
            MainJson.ITR.ITR7 = objITR7Json;
            objITR7Json = MainJson.ITR.ITR7;
            GenerateScheduleOA(ref objITR7Json);
            MainJson.ITR.ITR7 = objITR7Json;
            objITR7Json = MainJson.ITR.ITR7;
            GenerateScheduleBP(ref objITR7Json);
            MainJson.ITR.ITR7 = objITR7Json;
            objITR7Json = MainJson.ITR.ITR7;
            GenerateScheduleCYLA(ref objITR7Json);
            MainJson.ITR.ITR7 = objITR7Json;
            objITR7Json = MainJson.ITR.ITR7;
            GenerateSchedulePTI(ref objITR7Json);
            MainJson.ITR.ITR7 = objITR7Json;
            objITR7Json = MainJson.ITR.ITR7;
            GenerateSchedule115TD_SI(ref objITR7Json);
            MainJson.ITR.ITR7 = objITR7Json;
            objITR7Json = MainJson.ITR.ITR7;
            GenerateSchedule115BBI(ref objITR7Json);
            MainJson.ITR.ITR7 = objITR7Json;
            objITR7Json = MainJson.ITR.ITR7;
            GenerateScheduleFSI(ref objITR7Json);
            MainJson.ITR.ITR7 = objITR7Json;
            objITR7Json = MainJson.ITR.ITR7;
            GenerateSchedule_TR1_FA(ref objITR7Json);
            MainJson.ITR.ITR7 = objITR7Json;
            objITR7Json = MainJson.ITR.ITR7;
            GenerateScheduleSH(ref objITR7Json);
            MainJson.ITR.ITR7 = objITR7Json;
            objITR7Json = MainJson.ITR.ITR7;
            GenerteScheduleBTI_BTII(ref objITR7Json);
            MainJson.ITR.ITR7 = objITR7Json;
            objITR7Json = MainJson.ITR.ITR7;
            GenerateSchedule_IT_TDS2_TDS3_TCS(ref objITR7Json);
            MainJson.ITR.ITR7 = objITR7Json;
            objITR7Json = MainJson.ITR.ITR7;
            Verification(ref objITR7Json);
            MainJson.ITR.ITR7 = objITR7Json;
            objITR7Json = MainJson.ITR.ITR7;
            GenerateITRU(ref objITR7Json);
            MainJson.ITR.ITR7 = objITR7Json;

            BriteRex.API21.DoubleFormatConverter DoubleJson = new BriteRex.API21.DoubleFormatConverter();
            var output = Newtonsoft.Json.JsonConvert.SerializeObject(MainJson, DoubleJson);
            System.IO.File.WriteAllText(strFileName, output);
            if(blnSaveReturn == false)
            {
                TPITRMod1.ConvertJSONToString(strFileName, 7);
            }
            else
            {
                GenerateJSon = true;
            }

            return GenerateJSon;
        }
    }
}
