namespace ElveTra
{
    // Saves of the firm's profit and loss / balance sheet back to the computation that the forms call
    // and that no file of this part holds (only the individual/HUF balance sheet saves are here), and the company ones.
    public partial class clsSaveData
    {
        public void SavePLFirm24(string lnAssNoNew)
        {
            TPITRMod1.JobNotInPart("clsSaveData.SavePLFirm24");
        }

        public void SavePLFirm25(string lnAssNoNew)
        {
            TPITRMod1.JobNotInPart("clsSaveData.SavePLFirm25");
        }

        public void SaveBSFirm24(string lnAssNoNew)
        {
            TPITRMod1.JobNotInPart("clsSaveData.SaveBSFirm24");
        }

        public void SaveBSFirm25(string lnAssNoNew)
        {
            TPITRMod1.JobNotInPart("clsSaveData.SaveBSFirm25");
        }

        public void SavePLIndOrHUF24(long lnAssNoNew)
        {
            TPITRMod1.JobNotInPart("clsSaveData.SavePLIndOrHUF24");
        }

        public void SavePLIndOrHUF25(long lnAssNoNew)
        {
            TPITRMod1.JobNotInPart("clsSaveData.SavePLIndOrHUF25");
        }

        public void SaveBSCompany24(string lnAssNoNew)
        {
            TPITRMod1.JobNotInPart("clsSaveData.SaveBSCompany24");
        }

        public void SaveBSCompany25(string lnAssNoNew)
        {
            TPITRMod1.JobNotInPart("clsSaveData.SaveBSCompany25");
        }

        public void SavePLCompany24(string lnAssNoNew)
        {
            TPITRMod1.JobNotInPart("clsSaveData.SavePLCompany24");
        }

        public void SavePLCompany25(string lnAssNoNew)
        {
            TPITRMod1.JobNotInPart("clsSaveData.SavePLCompany25");
        }
    }
}
