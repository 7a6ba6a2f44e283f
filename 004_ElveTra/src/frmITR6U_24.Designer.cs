using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using MySql.Data.MySqlClient;
using System.Windows.Forms;
using ElveTra;
namespace ElveTra
{
    public partial class frmITR6U_24 : Form
    {

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private System.ComponentModel.IContainer components;
        private PictureBox _PicValidateData;
        private PictureBox _PicUploadReturn;
        private PictureBox _PicImportJson;
        private PictureBox _PicPreview;
        private PictureBox _PicSave;
        public PictureBox PicFillFrmComputation
        {
            get { return _PicFillFrmComputation; }
            set
            {
                if (_PicFillFrmComputation != null)
                {
                    _PicFillFrmComputation.Click -= PicFillFrmComputation_Click;
                    _PicFillFrmComputation.MouseEnter -= PicFillFrmComputation_MouseEnter;
                    _PicFillFrmComputation.MouseLeave -= PicFillFrmComputation_MouseLeave;
                }
                _PicFillFrmComputation = value;
                if (_PicFillFrmComputation != null)
                {
                    _PicFillFrmComputation.Click += PicFillFrmComputation_Click;
                    _PicFillFrmComputation.MouseEnter += PicFillFrmComputation_MouseEnter;
                    _PicFillFrmComputation.MouseLeave += PicFillFrmComputation_MouseLeave;
                }
            }
        }

        public PictureBox PicValidateData
        {
            get { return _PicValidateData; }
            set
            {
                if (_PicValidateData != null)
                {
                    _PicValidateData.Click -= PicValidateData_Click;
                    _PicValidateData.MouseEnter -= PicValidateData_MouseEnter;
                    _PicValidateData.MouseLeave -= PicValidateData_MouseLeave;
                }
                _PicValidateData = value;
                if (_PicValidateData != null)
                {
                    _PicValidateData.Click += PicValidateData_Click;
                    _PicValidateData.MouseEnter += PicValidateData_MouseEnter;
                    _PicValidateData.MouseLeave += PicValidateData_MouseLeave;
                }
            }
        }

        public PictureBox PicUploadReturn
        {
            get { return _PicUploadReturn; }
            set
            {
                if (_PicUploadReturn != null)
                {
                    _PicUploadReturn.Click -= PicUploadReturn_Click;
                    _PicUploadReturn.MouseEnter -= PicUploadReturn_MouseEnter;
                    _PicUploadReturn.MouseLeave -= PicUploadReturn_MouseLeave;
                }
                _PicUploadReturn = value;
                if (_PicUploadReturn != null)
                {
                    _PicUploadReturn.Click += PicUploadReturn_Click;
                    _PicUploadReturn.MouseEnter += PicUploadReturn_MouseEnter;
                    _PicUploadReturn.MouseLeave += PicUploadReturn_MouseLeave;
                }
            }
        }

        public PictureBox PicImportJson
        {
            get { return _PicImportJson; }
            set
            {
                if (_PicImportJson != null)
                {
                    _PicImportJson.Click -= PicImportJson_Click;
                    _PicImportJson.MouseEnter -= PicImportJson_MouseEnter;
                    _PicImportJson.MouseLeave -= PicImportJson_MouseLeave;
                }
                _PicImportJson = value;
                if (_PicImportJson != null)
                {
                    _PicImportJson.Click += PicImportJson_Click;
                    _PicImportJson.MouseEnter += PicImportJson_MouseEnter;
                    _PicImportJson.MouseLeave += PicImportJson_MouseLeave;
                }
            }
        }

        public PictureBox PicPreview
        {
            get { return _PicPreview; }
            set
            {
                if (_PicPreview != null)
                {
                    _PicPreview.Click -= PicPreview_Click;
                    _PicPreview.MouseEnter -= PicPreview_MouseEnter;
                    _PicPreview.MouseLeave -= PicPreview_MouseLeave;
                }
                _PicPreview = value;
                if (_PicPreview != null)
                {
                    _PicPreview.Click += PicPreview_Click;
                    _PicPreview.MouseEnter += PicPreview_MouseEnter;
                    _PicPreview.MouseLeave += PicPreview_MouseLeave;
                }
            }
        }

        public PictureBox PicSave
        {
            get { return _PicSave; }
            set
            {
                if (_PicSave != null)
                {
                    _PicSave.Click -= PicSave_Click;
                    _PicSave.MouseEnter -= PicSave_MouseEnter;
                    _PicSave.MouseLeave -= PicSave_MouseLeave;
                }
                _PicSave = value;
                if (_PicSave != null)
                {
                    _PicSave.Click += PicSave_Click;
                    _PicSave.MouseEnter += PicSave_MouseEnter;
                    _PicSave.MouseLeave += PicSave_MouseLeave;
                }
            }
        }
    }
}
