using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
public partial class frmITR2_24 : Form
{
    internal virtual Label Label398
    {
        get
        {
            return _Label398;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label398 = value;
        }
    }

    internal virtual Label Label399
    {
        get
        {
            return _Label399;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label399 = value;
        }
    }

    internal virtual Label Label401
    {
        get
        {
            return _Label401;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label401 = value;
        }
    }

    internal virtual Label Label402
    {
        get
        {
            return _Label402;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label402 = value;
        }
    }

    internal virtual Label Label403
    {
        get
        {
            return _Label403;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label403 = value;
        }
    }

    internal virtual Label Label404
    {
        get
        {
            return _Label404;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label404 = value;
        }
    }

    internal virtual Label Label405
    {
        get
        {
            return _Label405;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label405 = value;
        }
    }

    internal virtual Label Label407
    {
        get
        {
            return _Label407;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label407 = value;
        }
    }

    internal virtual TextBox txtBalance115AD
    {
        get
        {
            return _txtBalance115AD;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtBalance115AD = value;
        }
    }

    internal virtual TextBox txtCostAcqWithoutIndx115AD
    {
        get
        {
            return _txtCostAcqWithoutIndx115AD;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtCostAcqWithoutIndx115AD = value;
        }
    }

    internal virtual TextBox txtAcquisitionCost115AD
    {
        get
        {
            return _txtAcquisitionCost115AD;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtAcquisitionCost115AD = value;
        }
    }

    internal virtual TextBox txtLTCGBeforelowerB1B2115AD
    {
        get
        {
            return _txtLTCGBeforelowerB1B2115AD;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtLTCGBeforelowerB1B2115AD = value;
        }
    }

    internal virtual TextBox txtFairMktValueCapAst115AD
    {
        get
        {
            return _txtFairMktValueCapAst115AD;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtFairMktValueCapAst115AD = value;
        }
    }

    internal virtual TextBox txtFMV115AD
    {
        get
        {
            return _txtFMV115AD;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtFMV115AD = value;
        }
    }

    internal virtual TextBox txtExpExclCnctTransfer115AD
    {
        get
        {
            return _txtExpExclCnctTransfer115AD;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtExpExclCnctTransfer115AD = value;
        }
    }

    internal virtual TextBox txtDeductions115AD
    {
        get
        {
            return _txtDeductions115AD;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtDeductions115AD = value;
        }
    }

    internal virtual TextBox txtSaleValue115AD
    {
        get
        {
            return _txtSaleValue115AD;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtSaleValue115AD = value;
        }
    }

    internal virtual Label Label408
    {
        get
        {
            return _Label408;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label408 = value;
        }
    }

    internal virtual Label Label409
    {
        get
        {
            return _Label409;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label409 = value;
        }
    }

    internal virtual ComboBox cboUnlisted
    {
        get
        {
            return _cboUnlisted;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _cboUnlisted = value;
        }
    }

    internal virtual ComboBox cboDirector
    {
        get
        {
            return _cboDirector;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _cboDirector = value;
        }
    }

    internal virtual ComboBox cboElectric
    {
        get
        {
            return _cboElectric;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _cboElectric = value;
        }
    }

    internal virtual ComboBox cboTravelExpenses
    {
        get
        {
            return _cboTravelExpenses;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _cboTravelExpenses = value;
        }
    }

    internal virtual ComboBox cboDiposited1Crore
    {
        get
        {
            return _cboDiposited1Crore;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _cboDiposited1Crore = value;
        }
    }

    internal virtual TextBox txtElectric
    {
        get
        {
            return _txtElectric;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtElectric = value;
        }
    }

    internal virtual TextBox txtTravelExpenses
    {
        get
        {
            return _txtTravelExpenses;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtTravelExpenses = value;
        }
    }

    internal virtual TextBox txtDiposited1Crore
    {
        get
        {
            return _txtDiposited1Crore;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtDiposited1Crore = value;
        }
    }

    internal virtual Label Label410
    {
        get
        {
            return _Label410;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label410 = value;
        }
    }

    internal virtual Label Label411
    {
        get
        {
            return _Label411;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label411 = value;
        }
    }

    internal virtual Label Label412
    {
        get
        {
            return _Label412;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label412 = value;
        }
    }

    internal virtual Label Label413
    {
        get
        {
            return _Label413;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label413 = value;
        }
    }

    internal virtual ComboBox cboSevenProvo
    {
        get
        {
            return _cboSevenProvo;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler method = new EventHandler(cboSevenProvo_SelectedIndexChanged);
            if (_cboSevenProvo != null)
            {
                _cboSevenProvo.SelectedIndexChanged -= method;
            }

            _cboSevenProvo = value;
            if (_cboSevenProvo != null)
            {
                _cboSevenProvo.SelectedIndexChanged += method;
            }
        }
    }

    internal virtual Label Label414
    {
        get
        {
            return _Label414;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label414 = value;
        }
    }

    internal virtual Label Label415
    {
        get
        {
            return _Label415;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label415 = value;
        }
    }

    internal virtual TextBox txtNoticeNumber
    {
        get
        {
            return _txtNoticeNumber;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtNoticeNumber = value;
        }
    }

    internal virtual TextBox txtReprAadhar
    {
        get
        {
            return _txtReprAadhar;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtReprAadhar = value;
        }
    }

    internal virtual Label Label429
    {
        get
        {
            return _Label429;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label429 = value;
        }
    }

    internal virtual ComboBox cboRep
    {
        get
        {
            return _cboRep;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _cboRep = value;
        }
    }

    internal virtual Label Label322
    {
        get
        {
            return _Label322;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label322 = value;
        }
    }

    internal virtual TextBox txtFMV112A
    {
        get
        {
            return _txtFMV112A;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtFMV112A = value;
        }
    }

    internal virtual Label Label397
    {
        get
        {
            return _Label397;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label397 = value;
        }
    }

    internal virtual TextBox txt80EEBAllowable
    {
        get
        {
            return _txt80EEBAllowable;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txt80EEBAllowable = value;
        }
    }

    internal virtual TextBox txt80EEBAmt
    {
        get
        {
            return _txt80EEBAmt;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txt80EEBAmt = value;
        }
    }

    internal virtual Label Label335
    {
        get
        {
            return _Label335;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label335 = value;
        }
    }

    internal virtual TextBox txt80EEAAllowable
    {
        get
        {
            return _txt80EEAAllowable;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txt80EEAAllowable = value;
        }
    }

    internal virtual TextBox txt80EEAAmt
    {
        get
        {
            return _txt80EEAAmt;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txt80EEAAmt = value;
        }
    }

    internal virtual Label Label334
    {
        get
        {
            return _Label334;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label334 = value;
        }
    }

    internal virtual TextBox txtParentsSeniorCitizen
    {
        get
        {
            return _txtParentsSeniorCitizen;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler method = new EventHandler(txtSelfAndFamily_TextChanged);
            if (_txtParentsSeniorCitizen != null)
            {
                _txtParentsSeniorCitizen.TextChanged -= method;
            }

            _txtParentsSeniorCitizen = value;
            if (_txtParentsSeniorCitizen != null)
            {
                _txtParentsSeniorCitizen.TextChanged += method;
            }
        }
    }

    internal virtual TextBox txtParents
    {
        get
        {
            return _txtParents;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler method = new EventHandler(txtSelfAndFamily_TextChanged);
            if (_txtParents != null)
            {
                _txtParents.TextChanged -= method;
            }

            _txtParents = value;
            if (_txtParents != null)
            {
                _txtParents.TextChanged += method;
            }
        }
    }

    internal virtual TextBox txtSelfAndFamilySeniorCitizen
    {
        get
        {
            return _txtSelfAndFamilySeniorCitizen;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler method = new EventHandler(txtSelfAndFamily_TextChanged);
            if (_txtSelfAndFamilySeniorCitizen != null)
            {
                _txtSelfAndFamilySeniorCitizen.TextChanged -= method;
            }

            _txtSelfAndFamilySeniorCitizen = value;
            if (_txtSelfAndFamilySeniorCitizen != null)
            {
                _txtSelfAndFamilySeniorCitizen.TextChanged += method;
            }
        }
    }

    internal virtual TextBox txtSelfAndFamily
    {
        get
        {
            return _txtSelfAndFamily;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler method = new EventHandler(txtSelfAndFamily_TextChanged);
            if (_txtSelfAndFamily != null)
            {
                _txtSelfAndFamily.TextChanged -= method;
            }

            _txtSelfAndFamily = value;
            if (_txtSelfAndFamily != null)
            {
                _txtSelfAndFamily.TextChanged += method;
            }
        }
    }

    internal virtual ComboBox cboParentsSeniorCitizenFlag
    {
        get
        {
            return _cboParentsSeniorCitizenFlag;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler method = new EventHandler(cboParentsSeniorCitizenFlag_SelectedIndexChanged);
            if (_cboParentsSeniorCitizenFlag != null)
            {
                _cboParentsSeniorCitizenFlag.SelectedIndexChanged -= method;
            }

            _cboParentsSeniorCitizenFlag = value;
            if (_cboParentsSeniorCitizenFlag != null)
            {
                _cboParentsSeniorCitizenFlag.SelectedIndexChanged += method;
            }
        }
    }

    internal virtual ComboBox cboSeniorCitizenFlag
    {
        get
        {
            return _cboSeniorCitizenFlag;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler method = new EventHandler(cboSeniorCitizenFlag_SelectedIndexChanged);
            if (_cboSeniorCitizenFlag != null)
            {
                _cboSeniorCitizenFlag.SelectedIndexChanged -= method;
            }

            _cboSeniorCitizenFlag = value;
            if (_cboSeniorCitizenFlag != null)
            {
                _cboSeniorCitizenFlag.SelectedIndexChanged += method;
            }
        }
    }

    internal virtual TextBox txtEligibleAmountOfDedn
    {
        get
        {
            return _txtEligibleAmountOfDedn;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler method = new EventHandler(txtEligibleAmountOfDedn_TextChanged);
            if (_txtEligibleAmountOfDedn != null)
            {
                _txtEligibleAmountOfDedn.TextChanged -= method;
            }

            _txtEligibleAmountOfDedn = value;
            if (_txtEligibleAmountOfDedn != null)
            {
                _txtEligibleAmountOfDedn.TextChanged += method;
            }
        }
    }

    internal virtual Label Label336
    {
        get
        {
            return _Label336;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label336 = value;
        }
    }

    internal virtual TextBox txtMedicalExpParentsSrCtzn
    {
        get
        {
            return _txtMedicalExpParentsSrCtzn;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler method = new EventHandler(txtHlthInsPremParentsSrCtzn_TextChanged);
            if (_txtMedicalExpParentsSrCtzn != null)
            {
                _txtMedicalExpParentsSrCtzn.TextChanged -= method;
            }

            _txtMedicalExpParentsSrCtzn = value;
            if (_txtMedicalExpParentsSrCtzn != null)
            {
                _txtMedicalExpParentsSrCtzn.TextChanged += method;
            }
        }
    }

    internal virtual TextBox txtPrevHlthChckUpParentsSrCtzn
    {
        get
        {
            return _txtPrevHlthChckUpParentsSrCtzn;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler method = new EventHandler(txtHlthInsPremParentsSrCtzn_TextChanged);
            if (_txtPrevHlthChckUpParentsSrCtzn != null)
            {
                _txtPrevHlthChckUpParentsSrCtzn.TextChanged -= method;
            }

            _txtPrevHlthChckUpParentsSrCtzn = value;
            if (_txtPrevHlthChckUpParentsSrCtzn != null)
            {
                _txtPrevHlthChckUpParentsSrCtzn.TextChanged += method;
            }
        }
    }

    internal virtual TextBox txtHlthInsPremParentsSrCtzn
    {
        get
        {
            return _txtHlthInsPremParentsSrCtzn;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler method = new EventHandler(txtHlthInsPremParentsSrCtzn_TextChanged);
            if (_txtHlthInsPremParentsSrCtzn != null)
            {
                _txtHlthInsPremParentsSrCtzn.TextChanged -= method;
            }

            _txtHlthInsPremParentsSrCtzn = value;
            if (_txtHlthInsPremParentsSrCtzn != null)
            {
                _txtHlthInsPremParentsSrCtzn.TextChanged += method;
            }
        }
    }

    internal virtual TextBox txtPrevHlthChckUpParents
    {
        get
        {
            return _txtPrevHlthChckUpParents;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler method = new EventHandler(txtHlthInsPremParents_TextChanged);
            if (_txtPrevHlthChckUpParents != null)
            {
                _txtPrevHlthChckUpParents.TextChanged -= method;
            }

            _txtPrevHlthChckUpParents = value;
            if (_txtPrevHlthChckUpParents != null)
            {
                _txtPrevHlthChckUpParents.TextChanged += method;
            }
        }
    }

    internal virtual TextBox txtHlthInsPremParents
    {
        get
        {
            return _txtHlthInsPremParents;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler method = new EventHandler(txtHlthInsPremParents_TextChanged);
            if (_txtHlthInsPremParents != null)
            {
                _txtHlthInsPremParents.TextChanged -= method;
            }

            _txtHlthInsPremParents = value;
            if (_txtHlthInsPremParents != null)
            {
                _txtHlthInsPremParents.TextChanged += method;
            }
        }
    }

    internal virtual TextBox txtMedicalExpSlfFamSrCtzn
    {
        get
        {
            return _txtMedicalExpSlfFamSrCtzn;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler method = new EventHandler(txtHlthInsPremSlfFamSrCtzn_TextChanged);
            if (_txtMedicalExpSlfFamSrCtzn != null)
            {
                _txtMedicalExpSlfFamSrCtzn.TextChanged -= method;
            }

            _txtMedicalExpSlfFamSrCtzn = value;
            if (_txtMedicalExpSlfFamSrCtzn != null)
            {
                _txtMedicalExpSlfFamSrCtzn.TextChanged += method;
            }
        }
    }
}
}
