Partial Class frmHouseProperty
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim MaskCellType2 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim PercentCellType1 As FarPoint.Win.Spread.CellType.PercentCellType = New FarPoint.Win.Spread.CellType.PercentCellType
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim ComboBoxCellType3 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TipAppearance4 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType21 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType22 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType23 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType24 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType25 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim MaskCellType3 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim MaskCellType4 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim MaskCellType5 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim MaskCellType6 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim MaskCellType7 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim MaskCellType8 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim MaskCellType9 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim MaskCellType10 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim MaskCellType11 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim MaskCellType12 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim MaskCellType13 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim MaskCellType14 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim MaskCellType15 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim MaskCellType16 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim MaskCellType17 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim MaskCellType18 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim MaskCellType19 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim MaskCellType20 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim MaskCellType21 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim MaskCellType22 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim TextCellType26 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType27 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim Picture1 As FarPoint.Win.Picture = New FarPoint.Win.Picture(Nothing, FarPoint.Win.RenderStyle.StretchAndScale, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Top)
        Dim TextCellType28 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim PercentCellType2 As FarPoint.Win.Spread.CellType.PercentCellType = New FarPoint.Win.Spread.CellType.PercentCellType
        Dim TextCellType29 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType30 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType31 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType32 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType33 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType34 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType35 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType36 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType10 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType11 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType12 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType13 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType14 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType15 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType16 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType17 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType18 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType19 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType20 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType21 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TextCellType37 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType38 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType39 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType40 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType41 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType42 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType43 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType44 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim DateTimeCellType1 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHouseProperty))
        Dim DateTimeCellType2 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
        Dim DateTimeCellType3 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
        Dim DateTimeCellType4 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
        Dim DateTimeCellType5 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
        Dim DateTimeCellType6 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
        Dim DateTimeCellType7 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
        Dim DateTimeCellType8 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
        Dim DateTimeCellType9 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
        Dim DateTimeCellType10 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
        Dim DateTimeCellType11 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
        Dim DateTimeCellType12 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
        Dim DateTimeCellType13 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
        Dim DateTimeCellType14 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
        Dim DateTimeCellType15 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
        Dim DateTimeCellType16 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
        Dim DateTimeCellType17 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
        Dim DateTimeCellType18 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
        Dim DateTimeCellType19 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
        Dim DateTimeCellType20 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
        Dim TextCellType45 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim DateTimeCellType21 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
        Dim DateTimeCellType22 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
        Dim DateTimeCellType23 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
        Dim DateTimeCellType24 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
        Dim DateTimeCellType25 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
        Dim DateTimeCellType26 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
        Dim DateTimeCellType27 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
        Dim DateTimeCellType28 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
        Dim DateTimeCellType29 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
        Dim DateTimeCellType30 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
        Dim DateTimeCellType31 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
        Dim DateTimeCellType32 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
        Dim DateTimeCellType33 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
        Dim DateTimeCellType34 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
        Dim DateTimeCellType35 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
        Dim DateTimeCellType36 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
        Dim DateTimeCellType37 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
        Dim DateTimeCellType38 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
        Dim DateTimeCellType39 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
        Dim DateTimeCellType40 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
        Dim TextCellType46 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType47 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType48 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NumberCellType22 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType23 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType24 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType25 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType26 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType27 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType28 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType29 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType30 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType31 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType32 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType33 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType34 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType35 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType36 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType37 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType38 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType39 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType40 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType41 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TextCellType49 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType50 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType51 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType52 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim ComboBoxCellType4 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim TextCellType53 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType54 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NumberCellType42 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim ComboBoxCellType5 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CheckBoxCellType2 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim Picture2 As FarPoint.Win.Picture = New FarPoint.Win.Picture(Nothing, FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Center, FarPoint.Win.VerticalAlignment.Center)
        Dim PercentCellType3 As FarPoint.Win.Spread.CellType.PercentCellType = New FarPoint.Win.Spread.CellType.PercentCellType
        Dim ButtonCellType1 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim PercentCellType4 As FarPoint.Win.Spread.CellType.PercentCellType = New FarPoint.Win.Spread.CellType.PercentCellType
        Dim PercentCellType5 As FarPoint.Win.Spread.CellType.PercentCellType = New FarPoint.Win.Spread.CellType.PercentCellType
        Dim PercentCellType6 As FarPoint.Win.Spread.CellType.PercentCellType = New FarPoint.Win.Spread.CellType.PercentCellType
        Dim NumberCellType43 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType44 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType45 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType46 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType47 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType48 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim ButtonCellType2 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim NumberCellType49 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType50 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim ComboBoxCellType6 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim NumberCellType51 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim PercentCellType7 As FarPoint.Win.Spread.CellType.PercentCellType = New FarPoint.Win.Spread.CellType.PercentCellType
        Dim TextCellType55 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim DateTimeCellType41 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
        Dim NumberCellType52 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim CheckBoxCellType3 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim ButtonCellType3 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim TextCellType56 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim ComboBoxCellType7 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.grbTenant = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.btnTenatClose = New System.Windows.Forms.Button
        Me.btnTenantSave = New System.Windows.Forms.Button
        Me.sprTenant = New FarPoint.Win.Spread.FpSpread
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuAddRow = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDeleteRow = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPreview = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem
        Me.sprTenant_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnCoOwnerClose = New System.Windows.Forms.Button
        Me.btnCoOwnerSave = New System.Windows.Forms.Button
        Me.sprCoOwner = New FarPoint.Win.Spread.FpSpread
        Me.sprCoOwner_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.grbBorrowdCapital = New System.Windows.Forms.GroupBox
        Me.btnIntBorrowClose = New System.Windows.Forms.Button
        Me.btnIntBorrowSave = New System.Windows.Forms.Button
        Me.sprIntBorrowCap = New FarPoint.Win.Spread.FpSpread
        Me.sprIntBorrowCap_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtArrearsRent = New System.Windows.Forms.TextBox
        Me.txtHPShareFromAOPDesc = New System.Windows.Forms.TextBox
        Me.txtUnrealisedRent = New System.Windows.Forms.TextBox
        Me.txtHPShareFromAOP = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblUnrialisedRent = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.picPreviousData = New System.Windows.Forms.PictureBox
        Me.btnPre = New System.Windows.Forms.Button
        Me.sprHP = New FarPoint.Win.Spread.FpSpread
        Me.DelMnu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuDeleteMnu = New System.Windows.Forms.ToolStripMenuItem
        Me.sprHP_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblNewTaxRegime = New System.Windows.Forms.Label
        Me.txtNewTaxRegime = New System.Windows.Forms.TextBox
        Me.picNext = New System.Windows.Forms.PictureBox
        Me.grbCrtl = New System.Windows.Forms.GroupBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.btnSalary = New System.Windows.Forms.Button
        Me.btnHP = New System.Windows.Forms.Button
        Me.btnBusiness = New System.Windows.Forms.Button
        Me.btnCG = New System.Windows.Forms.Button
        Me.btnTaxDetails = New System.Windows.Forms.Button
        Me.btnDeduction = New System.Windows.Forms.Button
        Me.btnOS = New System.Windows.Forms.Button
        Me.TStButom = New System.Windows.Forms.ToolStrip
        Me.TsbTDS = New System.Windows.Forms.ToolStripButton
        Me.TsbComputation = New System.Windows.Forms.ToolStripButton
        Me.TsbReturn = New System.Windows.Forms.ToolStripButton
        Me.TsbBack = New System.Windows.Forms.ToolStripButton
        Me.TsbNext = New System.Windows.Forms.ToolStripButton
        Me.TsbHome = New System.Windows.Forms.ToolStripButton
        Me.btnCompute = New System.Windows.Forms.Button
        Me.btnOtherDetails = New System.Windows.Forms.Button
        Me.txtHPIncome = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboNoOfProperty = New System.Windows.Forms.ComboBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.FormChangedComponent1 = New WindowsApplication1.FormChangedComponent(Me.components)
        Me.Panel1.SuspendLayout()
        Me.grbTenant.SuspendLayout()
        CType(Me.sprTenant, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.sprTenant_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.sprCoOwner, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprCoOwner_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbBorrowdCapital.SuspendLayout()
        CType(Me.sprIntBorrowCap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprIntBorrowCap_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.picPreviousData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprHP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DelMnu.SuspendLayout()
        CType(Me.sprHP_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.picNext, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbCrtl.SuspendLayout()
        Me.TStButom.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Panel1, "")
        Me.Panel1.Controls.Add(Me.grbTenant)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.grbBorrowdCapital)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.picPreviousData)
        Me.Panel1.Controls.Add(Me.btnPre)
        Me.Panel1.Controls.Add(Me.sprHP)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.cboNoOfProperty)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Panel1, True)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1355, 878)
        Me.Panel1.TabIndex = 0
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Panel1, "")
        '
        'grbTenant
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.grbTenant, "")
        Me.grbTenant.Controls.Add(Me.Label7)
        Me.grbTenant.Controls.Add(Me.btnTenatClose)
        Me.grbTenant.Controls.Add(Me.btnTenantSave)
        Me.grbTenant.Controls.Add(Me.sprTenant)
        Me.grbTenant.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbTenant.Location = New System.Drawing.Point(913, 794)
        Me.grbTenant.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.grbTenant, True)
        Me.grbTenant.Name = "grbTenant"
        Me.grbTenant.Padding = New System.Windows.Forms.Padding(4)
        Me.grbTenant.Size = New System.Drawing.Size(115, 17)
        Me.grbTenant.TabIndex = 291
        Me.grbTenant.TabStop = False
        Me.grbTenant.Text = "Details of Tenant for Property No.-"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.grbTenant, "")
        Me.grbTenant.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label7, "")
        Me.Label7.ForeColor = System.Drawing.Color.Maroon
        Me.Label7.Location = New System.Drawing.Point(19, 252)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label7, True)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(475, 18)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Note - PAN of tenant is mandatory, if TDS is deducted u/s 194-IB, 194-I."
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label7, "")
        '
        'btnTenatClose
        '
        Me.btnTenatClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnTenatClose, "")
        Me.btnTenatClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTenatClose.Location = New System.Drawing.Point(351, 192)
        Me.btnTenatClose.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnTenatClose, True)
        Me.btnTenatClose.Name = "btnTenatClose"
        Me.btnTenatClose.Size = New System.Drawing.Size(100, 28)
        Me.btnTenatClose.TabIndex = 4
        Me.btnTenatClose.Text = "&Close"
        Me.btnTenatClose.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnTenatClose, "")
        '
        'btnTenantSave
        '
        Me.btnTenantSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnTenantSave, "")
        Me.btnTenantSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTenantSave.Location = New System.Drawing.Point(247, 192)
        Me.btnTenantSave.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnTenantSave, True)
        Me.btnTenantSave.Name = "btnTenantSave"
        Me.btnTenantSave.Size = New System.Drawing.Size(100, 28)
        Me.btnTenantSave.TabIndex = 3
        Me.btnTenantSave.Text = "&Save"
        Me.btnTenantSave.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnTenantSave, "")
        '
        'sprTenant
        '
        Me.sprTenant.About = "3.0.2004.2005"
        Me.sprTenant.AccessibleDescription = "sprTenant, Sheet1, Row 0, Column 0, "
        Me.sprTenant.BackColor = System.Drawing.Color.Transparent
        Me.sprTenant.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.sprTenant, "")
        Me.sprTenant.ClipboardOptions = CType(0, FarPoint.Win.Spread.ClipboardOptions)
        Me.sprTenant.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprTenant.EditModeReplace = True
        Me.sprTenant.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprTenant.Location = New System.Drawing.Point(7, 23)
        Me.sprTenant.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.sprTenant, True)
        Me.sprTenant.Name = "sprTenant"
        Me.sprTenant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprTenant.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTenant_Sheet1})
        Me.sprTenant.Size = New System.Drawing.Size(958, 153)
        Me.sprTenant.TabIndex = 2
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprTenant.TextTipAppearance = TipAppearance1
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprTenant, "")
        Me.sprTenant.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'ContextMenuStrip1
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.ContextMenuStrip1, "")
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAddRow, Me.mnuDeleteRow, Me.mnuPreview, Me.mnuPrint})
        Me.FormChangedComponent1.SetMonitorForChanges(Me.ContextMenuStrip1, True)
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(162, 100)
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.ContextMenuStrip1, "")
        '
        'mnuAddRow
        '
        Me.mnuAddRow.Name = "mnuAddRow"
        Me.mnuAddRow.Size = New System.Drawing.Size(161, 24)
        Me.mnuAddRow.Text = "Add Rows"
        '
        'mnuDeleteRow
        '
        Me.mnuDeleteRow.Name = "mnuDeleteRow"
        Me.mnuDeleteRow.Size = New System.Drawing.Size(161, 24)
        Me.mnuDeleteRow.Text = "Delete Rows"
        '
        'mnuPreview
        '
        Me.mnuPreview.Name = "mnuPreview"
        Me.mnuPreview.Size = New System.Drawing.Size(161, 24)
        Me.mnuPreview.Text = "Preview"
        '
        'mnuPrint
        '
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.Size = New System.Drawing.Size(161, 24)
        Me.mnuPrint.Text = "Print"
        '
        'sprTenant_Sheet1
        '
        Me.sprTenant_Sheet1.Reset()
        Me.sprTenant_Sheet1.SheetName = "Sheet1"
        '
        'Formulas and custom names must be loaded with R1C1 reference style
        '
        Me.sprTenant_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprTenant_Sheet1.ColumnCount = 4
        Me.sprTenant_Sheet1.RowCount = 5
        Me.sprTenant_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of Tenant"
        Me.sprTenant_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "PAN of Tenant"
        Me.sprTenant_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Aadhar of Tenant"
        Me.sprTenant_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "PAN/TAN of Tenant(s) (if TDS credit is claimed)"
        Me.sprTenant_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTenant_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprTenant_Sheet1.ColumnHeader.Rows.Get(0).Height = 39.0!
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.Editable = True
        Me.sprTenant_Sheet1.Columns.Get(0).CellType = ComboBoxCellType1
        Me.sprTenant_Sheet1.Columns.Get(0).Label = "Name of Tenant"
        Me.sprTenant_Sheet1.Columns.Get(0).Width = 290.0!
        MaskCellType1.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType1.Mask = "UUUUU####U"
        Me.sprTenant_Sheet1.Columns.Get(1).CellType = MaskCellType1
        Me.sprTenant_Sheet1.Columns.Get(1).Label = "PAN of Tenant"
        Me.sprTenant_Sheet1.Columns.Get(1).Width = 97.0!
        TextCellType1.MaxLength = 12
        Me.sprTenant_Sheet1.Columns.Get(2).CellType = TextCellType1
        Me.sprTenant_Sheet1.Columns.Get(2).Label = "Aadhar of Tenant"
        Me.sprTenant_Sheet1.Columns.Get(2).Width = 125.0!
        TextCellType2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        TextCellType2.MaxLength = 10
        Me.sprTenant_Sheet1.Columns.Get(3).CellType = TextCellType2
        Me.sprTenant_Sheet1.Columns.Get(3).Label = "PAN/TAN of Tenant(s) (if TDS credit is claimed)"
        Me.sprTenant_Sheet1.Columns.Get(3).Width = 148.0!
        Me.sprTenant_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprTenant_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprTenant_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTenant_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprTenant_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprTenant_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprTenant_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'GroupBox1
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.GroupBox1, "")
        Me.GroupBox1.Controls.Add(Me.btnCoOwnerClose)
        Me.GroupBox1.Controls.Add(Me.btnCoOwnerSave)
        Me.GroupBox1.Controls.Add(Me.sprCoOwner)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(701, 778)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.GroupBox1, True)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(141, 33)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Details of Co-Owner for Property No.-"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.GroupBox1, "")
        Me.GroupBox1.Visible = False
        '
        'btnCoOwnerClose
        '
        Me.btnCoOwnerClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnCoOwnerClose, "")
        Me.btnCoOwnerClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCoOwnerClose.Location = New System.Drawing.Point(351, 192)
        Me.btnCoOwnerClose.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnCoOwnerClose, True)
        Me.btnCoOwnerClose.Name = "btnCoOwnerClose"
        Me.btnCoOwnerClose.Size = New System.Drawing.Size(100, 31)
        Me.btnCoOwnerClose.TabIndex = 4
        Me.btnCoOwnerClose.Text = "&Close"
        Me.btnCoOwnerClose.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnCoOwnerClose, "")
        '
        'btnCoOwnerSave
        '
        Me.btnCoOwnerSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnCoOwnerSave, "")
        Me.btnCoOwnerSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCoOwnerSave.Location = New System.Drawing.Point(247, 192)
        Me.btnCoOwnerSave.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnCoOwnerSave, True)
        Me.btnCoOwnerSave.Name = "btnCoOwnerSave"
        Me.btnCoOwnerSave.Size = New System.Drawing.Size(100, 31)
        Me.btnCoOwnerSave.TabIndex = 3
        Me.btnCoOwnerSave.Text = "&Save"
        Me.btnCoOwnerSave.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnCoOwnerSave, "")
        '
        'sprCoOwner
        '
        Me.sprCoOwner.About = "3.0.2004.2005"
        Me.sprCoOwner.AccessibleDescription = "sprCoOwner, Sheet1, Row 0, Column 0, "
        Me.sprCoOwner.BackColor = System.Drawing.Color.Transparent
        Me.sprCoOwner.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.sprCoOwner, "")
        Me.sprCoOwner.ClipboardOptions = CType(0, FarPoint.Win.Spread.ClipboardOptions)
        Me.sprCoOwner.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprCoOwner.EditModeReplace = True
        Me.sprCoOwner.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprCoOwner.Location = New System.Drawing.Point(8, 23)
        Me.sprCoOwner.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.sprCoOwner, True)
        Me.sprCoOwner.Name = "sprCoOwner"
        Me.sprCoOwner.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprCoOwner.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCoOwner_Sheet1})
        Me.sprCoOwner.Size = New System.Drawing.Size(881, 153)
        Me.sprCoOwner.TabIndex = 2
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprCoOwner.TextTipAppearance = TipAppearance2
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprCoOwner, "")
        Me.sprCoOwner.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprCoOwner_Sheet1
        '
        Me.sprCoOwner_Sheet1.Reset()
        Me.sprCoOwner_Sheet1.SheetName = "Sheet1"
        '
        'Formulas and custom names must be loaded with R1C1 reference style
        '
        Me.sprCoOwner_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprCoOwner_Sheet1.ColumnCount = 4
        Me.sprCoOwner_Sheet1.RowCount = 5
        Me.sprCoOwner_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of Co-Owner"
        Me.sprCoOwner_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "PAN of Co-owner(s)"
        Me.sprCoOwner_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "% Shares in Property"
        Me.sprCoOwner_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Aadhar of Co-owner"
        Me.sprCoOwner_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprCoOwner_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprCoOwner_Sheet1.ColumnHeader.Rows.Get(0).Height = 39.0!
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2.Editable = True
        Me.sprCoOwner_Sheet1.Columns.Get(0).CellType = ComboBoxCellType2
        Me.sprCoOwner_Sheet1.Columns.Get(0).Label = "Name of Co-Owner"
        Me.sprCoOwner_Sheet1.Columns.Get(0).Width = 290.0!
        MaskCellType2.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType2.Mask = "UUUUU####U"
        Me.sprCoOwner_Sheet1.Columns.Get(1).CellType = MaskCellType2
        Me.sprCoOwner_Sheet1.Columns.Get(1).Label = "PAN of Co-owner(s)"
        Me.sprCoOwner_Sheet1.Columns.Get(1).Width = 97.0!
        PercentCellType1.DecimalPlaces = 2
        PercentCellType1.MaximumValue = 1
        PercentCellType1.MinimumValue = 0
        Me.sprCoOwner_Sheet1.Columns.Get(2).CellType = PercentCellType1
        Me.sprCoOwner_Sheet1.Columns.Get(2).Label = "% Shares in Property"
        Me.sprCoOwner_Sheet1.Columns.Get(2).Width = 76.0!
        TextCellType3.MaxLength = 12
        Me.sprCoOwner_Sheet1.Columns.Get(3).CellType = TextCellType3
        Me.sprCoOwner_Sheet1.Columns.Get(3).Label = "Aadhar of Co-owner"
        Me.sprCoOwner_Sheet1.Columns.Get(3).Width = 139.0!
        Me.sprCoOwner_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprCoOwner_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprCoOwner_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprCoOwner_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprCoOwner_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprCoOwner_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprCoOwner_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'grbBorrowdCapital
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.grbBorrowdCapital, "")
        Me.grbBorrowdCapital.Controls.Add(Me.btnIntBorrowClose)
        Me.grbBorrowdCapital.Controls.Add(Me.btnIntBorrowSave)
        Me.grbBorrowdCapital.Controls.Add(Me.sprIntBorrowCap)
        Me.grbBorrowdCapital.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbBorrowdCapital.Location = New System.Drawing.Point(1065, 778)
        Me.grbBorrowdCapital.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.grbBorrowdCapital, True)
        Me.grbBorrowdCapital.Name = "grbBorrowdCapital"
        Me.grbBorrowdCapital.Padding = New System.Windows.Forms.Padding(4)
        Me.grbBorrowdCapital.Size = New System.Drawing.Size(153, 36)
        Me.grbBorrowdCapital.TabIndex = 293
        Me.grbBorrowdCapital.TabStop = False
        Me.grbBorrowdCapital.Text = "Details of Borrowed Capital for Property No.-"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.grbBorrowdCapital, "")
        Me.grbBorrowdCapital.Visible = False
        '
        'btnIntBorrowClose
        '
        Me.btnIntBorrowClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnIntBorrowClose, "")
        Me.btnIntBorrowClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnIntBorrowClose.Location = New System.Drawing.Point(351, 192)
        Me.btnIntBorrowClose.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnIntBorrowClose, True)
        Me.btnIntBorrowClose.Name = "btnIntBorrowClose"
        Me.btnIntBorrowClose.Size = New System.Drawing.Size(100, 28)
        Me.btnIntBorrowClose.TabIndex = 4
        Me.btnIntBorrowClose.Text = "&Close"
        Me.btnIntBorrowClose.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnIntBorrowClose, "")
        '
        'btnIntBorrowSave
        '
        Me.btnIntBorrowSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnIntBorrowSave, "")
        Me.btnIntBorrowSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnIntBorrowSave.Location = New System.Drawing.Point(247, 192)
        Me.btnIntBorrowSave.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnIntBorrowSave, True)
        Me.btnIntBorrowSave.Name = "btnIntBorrowSave"
        Me.btnIntBorrowSave.Size = New System.Drawing.Size(100, 28)
        Me.btnIntBorrowSave.TabIndex = 3
        Me.btnIntBorrowSave.Text = "&Save"
        Me.btnIntBorrowSave.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnIntBorrowSave, "")
        '
        'sprIntBorrowCap
        '
        Me.sprIntBorrowCap.About = "3.0.2004.2005"
        Me.sprIntBorrowCap.AccessibleDescription = "FpSpread1, Sheet1, Row 0, Column 0, "
        Me.sprIntBorrowCap.BackColor = System.Drawing.Color.Transparent
        Me.sprIntBorrowCap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.sprIntBorrowCap, "")
        Me.sprIntBorrowCap.ClipboardOptions = CType(0, FarPoint.Win.Spread.ClipboardOptions)
        Me.sprIntBorrowCap.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprIntBorrowCap.EditModeReplace = True
        Me.sprIntBorrowCap.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprIntBorrowCap.Location = New System.Drawing.Point(7, 23)
        Me.sprIntBorrowCap.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.sprIntBorrowCap, True)
        Me.sprIntBorrowCap.Name = "sprIntBorrowCap"
        Me.sprIntBorrowCap.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprIntBorrowCap.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprIntBorrowCap_Sheet1})
        Me.sprIntBorrowCap.Size = New System.Drawing.Size(589, 153)
        Me.sprIntBorrowCap.TabIndex = 2
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprIntBorrowCap.TextTipAppearance = TipAppearance3
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprIntBorrowCap, "")
        Me.sprIntBorrowCap.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprIntBorrowCap_Sheet1
        '
        Me.sprIntBorrowCap_Sheet1.Reset()
        Me.sprIntBorrowCap_Sheet1.SheetName = "Sheet1"
        '
        'Formulas and custom names must be loaded with R1C1 reference style
        '
        Me.sprIntBorrowCap_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprIntBorrowCap_Sheet1.ColumnCount = 2
        Me.sprIntBorrowCap_Sheet1.RowCount = 5
        Me.sprIntBorrowCap_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Interest From"
        Me.sprIntBorrowCap_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Amount"
        Me.sprIntBorrowCap_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprIntBorrowCap_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprIntBorrowCap_Sheet1.ColumnHeader.Rows.Get(0).Height = 34.0!
        ComboBoxCellType3.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType3.Editable = True
        Me.sprIntBorrowCap_Sheet1.Columns.Get(0).CellType = ComboBoxCellType3
        Me.sprIntBorrowCap_Sheet1.Columns.Get(0).Label = "Interest From"
        Me.sprIntBorrowCap_Sheet1.Columns.Get(0).Width = 290.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 99999999999999.0R
        NumberCellType1.MinimumValue = 0
        Me.sprIntBorrowCap_Sheet1.Columns.Get(1).CellType = NumberCellType1
        Me.sprIntBorrowCap_Sheet1.Columns.Get(1).Label = "Amount"
        Me.sprIntBorrowCap_Sheet1.Columns.Get(1).Width = 97.0!
        Me.sprIntBorrowCap_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprIntBorrowCap_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprIntBorrowCap_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprIntBorrowCap_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprIntBorrowCap_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprIntBorrowCap_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprIntBorrowCap_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label3, "")
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(949, 9)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label3, True)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(161, 17)
        Me.Label3.TabIndex = 292
        Me.Label3.Text = "Previous Year's Data"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label3, "")
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.GroupBox2, "")
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.txtArrearsRent)
        Me.GroupBox2.Controls.Add(Me.txtHPShareFromAOPDesc)
        Me.GroupBox2.Controls.Add(Me.txtUnrealisedRent)
        Me.GroupBox2.Controls.Add(Me.txtHPShareFromAOP)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.lblUnrialisedRent)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(222, 778)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.GroupBox2, True)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Size = New System.Drawing.Size(439, 36)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.GroupBox2, "")
        Me.GroupBox2.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label6, "")
        Me.Label6.Location = New System.Drawing.Point(73, 75)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label6, True)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(83, 20)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "-- Amount"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label6, "")
        '
        'txtArrearsRent
        '
        Me.txtArrearsRent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtArrearsRent, "TextChanged")
        Me.txtArrearsRent.Location = New System.Drawing.Point(489, 140)
        Me.txtArrearsRent.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtArrearsRent, True)
        Me.txtArrearsRent.Name = "txtArrearsRent"
        Me.txtArrearsRent.Size = New System.Drawing.Size(126, 26)
        Me.txtArrearsRent.TabIndex = 11
        Me.txtArrearsRent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtArrearsRent, "Text")
        '
        'txtHPShareFromAOPDesc
        '
        Me.txtHPShareFromAOPDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtHPShareFromAOPDesc, "TextChanged")
        Me.txtHPShareFromAOPDesc.Location = New System.Drawing.Point(192, 41)
        Me.txtHPShareFromAOPDesc.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHPShareFromAOPDesc.MaxLength = 100
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtHPShareFromAOPDesc, True)
        Me.txtHPShareFromAOPDesc.Name = "txtHPShareFromAOPDesc"
        Me.txtHPShareFromAOPDesc.Size = New System.Drawing.Size(423, 26)
        Me.txtHPShareFromAOPDesc.TabIndex = 10
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtHPShareFromAOPDesc, "Text")
        '
        'txtUnrealisedRent
        '
        Me.txtUnrealisedRent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtUnrealisedRent, "TextChanged")
        Me.txtUnrealisedRent.Location = New System.Drawing.Point(489, 101)
        Me.txtUnrealisedRent.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtUnrealisedRent, True)
        Me.txtUnrealisedRent.Name = "txtUnrealisedRent"
        Me.txtUnrealisedRent.Size = New System.Drawing.Size(126, 26)
        Me.txtUnrealisedRent.TabIndex = 9
        Me.txtUnrealisedRent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtUnrealisedRent, "Text")
        '
        'txtHPShareFromAOP
        '
        Me.txtHPShareFromAOP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtHPShareFromAOP, "TextChanged")
        Me.txtHPShareFromAOP.Location = New System.Drawing.Point(193, 73)
        Me.txtHPShareFromAOP.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtHPShareFromAOP, True)
        Me.txtHPShareFromAOP.Name = "txtHPShareFromAOP"
        Me.txtHPShareFromAOP.Size = New System.Drawing.Size(126, 26)
        Me.txtHPShareFromAOP.TabIndex = 8
        Me.txtHPShareFromAOP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtHPShareFromAOP, "Text")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label5, "")
        Me.Label5.Location = New System.Drawing.Point(73, 43)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label5, True)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(112, 20)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "-- Description"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label5, "")
        '
        'Label4
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label4, "")
        Me.Label4.Location = New System.Drawing.Point(13, 135)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label4, True)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(468, 43)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "3.  Arrears of Rent Received during the Year u/s 25B after Deducting 30%"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label4, "")
        '
        'lblUnrialisedRent
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.lblUnrialisedRent, "")
        Me.lblUnrialisedRent.Location = New System.Drawing.Point(13, 105)
        Me.lblUnrialisedRent.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.lblUnrialisedRent, True)
        Me.lblUnrialisedRent.Name = "lblUnrialisedRent"
        Me.lblUnrialisedRent.Size = New System.Drawing.Size(468, 74)
        Me.lblUnrialisedRent.TabIndex = 5
        Me.lblUnrialisedRent.Text = "2.  Rent of Earlier Years Realized u/s 25A/AA"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.lblUnrialisedRent, "")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label2, "")
        Me.Label2.Location = New System.Drawing.Point(13, 16)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label2, True)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(505, 20)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "1.  House Property Income share received from &AOP / BOI / Firm  "
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label2, "")
        '
        'picPreviousData
        '
        Me.picPreviousData.BackgroundImage = My.Resources.Resources.PreviousYear
        Me.picPreviousData.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picPreviousData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.picPreviousData, "")
        Me.picPreviousData.Location = New System.Drawing.Point(913, 5)
        Me.picPreviousData.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.picPreviousData, True)
        Me.picPreviousData.Name = "picPreviousData"
        Me.picPreviousData.Size = New System.Drawing.Size(34, 24)
        Me.picPreviousData.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picPreviousData.TabIndex = 290
        Me.picPreviousData.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picPreviousData, "View Previous Year Data [Alt+Y]")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.picPreviousData, "")
        '
        'btnPre
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnPre, "")
        Me.btnPre.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPre.Location = New System.Drawing.Point(266, 517)
        Me.btnPre.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnPre, True)
        Me.btnPre.Name = "btnPre"
        Me.btnPre.Size = New System.Drawing.Size(21, 23)
        Me.btnPre.TabIndex = 39
        Me.btnPre.Text = "+"
        Me.btnPre.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPre.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnPre, "")
        '
        'sprHP
        '
        Me.sprHP.About = "3.0.2004.2005"
        Me.sprHP.AccessibleDescription = "sprHP, Sheet1, Row 0, Column 0, Type of Property *"
        Me.sprHP.BackColor = System.Drawing.Color.Transparent
        Me.sprHP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.sprHP, "")
        Me.sprHP.ClipboardOptions = CType(0, FarPoint.Win.Spread.ClipboardOptions)
        Me.sprHP.ContextMenuStrip = Me.DelMnu
        Me.sprHP.EditModeReplace = True
        Me.sprHP.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprHP.Location = New System.Drawing.Point(29, 33)
        Me.sprHP.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.sprHP, True)
        Me.sprHP.Name = "sprHP"
        Me.sprHP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprHP.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprHP_Sheet1})
        Me.sprHP.Size = New System.Drawing.Size(1299, 737)
        Me.sprHP.TabIndex = 0
        TipAppearance4.BackColor = System.Drawing.SystemColors.Info
        TipAppearance4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance4.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprHP.TextTipAppearance = TipAppearance4
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.sprHP, "")
        Me.sprHP.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprHP.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'DelMnu
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.DelMnu, "")
        Me.DelMnu.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.DelMnu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDeleteMnu})
        Me.FormChangedComponent1.SetMonitorForChanges(Me.DelMnu, True)
        Me.DelMnu.Name = "DelMnu"
        Me.DelMnu.Size = New System.Drawing.Size(178, 28)
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.DelMnu, "")
        '
        'mnuDeleteMnu
        '
        Me.mnuDeleteMnu.Name = "mnuDeleteMnu"
        Me.mnuDeleteMnu.Size = New System.Drawing.Size(177, 24)
        Me.mnuDeleteMnu.Text = "Delete Column"
        '
        'sprHP_Sheet1
        '
        Me.sprHP_Sheet1.Reset()
        Me.sprHP_Sheet1.SheetName = "Sheet1"
        '
        'Formulas and custom names must be loaded with R1C1 reference style
        '
        Me.sprHP_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprHP_Sheet1.ColumnCount = 21
        Me.sprHP_Sheet1.RowCount = 35
        Me.sprHP_Sheet1.Cells.Get(0, 0).CellType = TextCellType4
        Me.sprHP_Sheet1.Cells.Get(0, 0).Value = "Type of Property *"
        Me.sprHP_Sheet1.Cells.Get(1, 0).Value = "Address *"
        Me.sprHP_Sheet1.Cells.Get(2, 0).Value = "City *"
        TextCellType5.MaxLength = 60000
        TextCellType5.WordWrap = True
        Me.sprHP_Sheet1.Cells.Get(2, 1).CellType = TextCellType5
        TextCellType6.MaxLength = 60000
        TextCellType6.WordWrap = True
        Me.sprHP_Sheet1.Cells.Get(2, 2).CellType = TextCellType6
        TextCellType7.MaxLength = 60000
        TextCellType7.WordWrap = True
        Me.sprHP_Sheet1.Cells.Get(2, 3).CellType = TextCellType7
        TextCellType8.MaxLength = 60000
        TextCellType8.WordWrap = True
        Me.sprHP_Sheet1.Cells.Get(2, 4).CellType = TextCellType8
        TextCellType9.MaxLength = 60000
        TextCellType9.WordWrap = True
        Me.sprHP_Sheet1.Cells.Get(2, 5).CellType = TextCellType9
        TextCellType10.MaxLength = 60000
        TextCellType10.WordWrap = True
        Me.sprHP_Sheet1.Cells.Get(2, 6).CellType = TextCellType10
        TextCellType11.MaxLength = 60000
        TextCellType11.WordWrap = True
        Me.sprHP_Sheet1.Cells.Get(2, 7).CellType = TextCellType11
        TextCellType12.MaxLength = 60000
        TextCellType12.WordWrap = True
        Me.sprHP_Sheet1.Cells.Get(2, 8).CellType = TextCellType12
        TextCellType13.MaxLength = 60000
        TextCellType13.WordWrap = True
        Me.sprHP_Sheet1.Cells.Get(2, 9).CellType = TextCellType13
        TextCellType14.MaxLength = 60000
        TextCellType14.WordWrap = True
        Me.sprHP_Sheet1.Cells.Get(2, 10).CellType = TextCellType14
        TextCellType15.MaxLength = 60000
        TextCellType15.WordWrap = True
        Me.sprHP_Sheet1.Cells.Get(2, 11).CellType = TextCellType15
        TextCellType16.MaxLength = 60000
        TextCellType16.WordWrap = True
        Me.sprHP_Sheet1.Cells.Get(2, 12).CellType = TextCellType16
        TextCellType17.MaxLength = 60000
        TextCellType17.WordWrap = True
        Me.sprHP_Sheet1.Cells.Get(2, 13).CellType = TextCellType17
        TextCellType18.MaxLength = 60000
        TextCellType18.WordWrap = True
        Me.sprHP_Sheet1.Cells.Get(2, 14).CellType = TextCellType18
        TextCellType19.MaxLength = 60000
        TextCellType19.WordWrap = True
        Me.sprHP_Sheet1.Cells.Get(2, 15).CellType = TextCellType19
        TextCellType20.MaxLength = 60000
        TextCellType20.WordWrap = True
        Me.sprHP_Sheet1.Cells.Get(2, 16).CellType = TextCellType20
        TextCellType21.MaxLength = 60000
        TextCellType21.WordWrap = True
        Me.sprHP_Sheet1.Cells.Get(2, 17).CellType = TextCellType21
        TextCellType22.MaxLength = 60000
        TextCellType22.WordWrap = True
        Me.sprHP_Sheet1.Cells.Get(2, 18).CellType = TextCellType22
        TextCellType23.MaxLength = 60000
        TextCellType23.WordWrap = True
        Me.sprHP_Sheet1.Cells.Get(2, 19).CellType = TextCellType23
        TextCellType24.MaxLength = 60000
        TextCellType24.WordWrap = True
        Me.sprHP_Sheet1.Cells.Get(2, 20).CellType = TextCellType24
        Me.sprHP_Sheet1.Cells.Get(3, 0).CellType = TextCellType25
        Me.sprHP_Sheet1.Cells.Get(3, 0).Value = "Pincode *"
        MaskCellType3.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType3.Mask = "######"
        Me.sprHP_Sheet1.Cells.Get(3, 1).CellType = MaskCellType3
        MaskCellType4.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType4.Mask = "######"
        Me.sprHP_Sheet1.Cells.Get(3, 2).CellType = MaskCellType4
        MaskCellType5.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType5.Mask = "######"
        Me.sprHP_Sheet1.Cells.Get(3, 3).CellType = MaskCellType5
        MaskCellType6.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType6.Mask = "######"
        Me.sprHP_Sheet1.Cells.Get(3, 4).CellType = MaskCellType6
        MaskCellType7.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType7.Mask = "######"
        Me.sprHP_Sheet1.Cells.Get(3, 5).CellType = MaskCellType7
        MaskCellType8.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType8.Mask = "######"
        Me.sprHP_Sheet1.Cells.Get(3, 6).CellType = MaskCellType8
        MaskCellType9.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType9.Mask = "######"
        Me.sprHP_Sheet1.Cells.Get(3, 7).CellType = MaskCellType9
        MaskCellType10.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType10.Mask = "######"
        Me.sprHP_Sheet1.Cells.Get(3, 8).CellType = MaskCellType10
        MaskCellType11.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType11.Mask = "######"
        Me.sprHP_Sheet1.Cells.Get(3, 9).CellType = MaskCellType11
        MaskCellType12.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType12.Mask = "######"
        Me.sprHP_Sheet1.Cells.Get(3, 10).CellType = MaskCellType12
        MaskCellType13.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType13.Mask = "######"
        Me.sprHP_Sheet1.Cells.Get(3, 11).CellType = MaskCellType13
        MaskCellType14.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType14.Mask = "######"
        Me.sprHP_Sheet1.Cells.Get(3, 12).CellType = MaskCellType14
        MaskCellType15.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType15.Mask = "######"
        Me.sprHP_Sheet1.Cells.Get(3, 13).CellType = MaskCellType15
        MaskCellType16.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType16.Mask = "######"
        Me.sprHP_Sheet1.Cells.Get(3, 14).CellType = MaskCellType16
        MaskCellType17.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType17.Mask = "######"
        Me.sprHP_Sheet1.Cells.Get(3, 15).CellType = MaskCellType17
        MaskCellType18.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType18.Mask = "######"
        Me.sprHP_Sheet1.Cells.Get(3, 16).CellType = MaskCellType18
        MaskCellType19.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType19.Mask = "######"
        Me.sprHP_Sheet1.Cells.Get(3, 17).CellType = MaskCellType19
        MaskCellType20.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType20.Mask = "######"
        Me.sprHP_Sheet1.Cells.Get(3, 18).CellType = MaskCellType20
        MaskCellType21.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType21.Mask = "######"
        Me.sprHP_Sheet1.Cells.Get(3, 19).CellType = MaskCellType21
        MaskCellType22.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType22.Mask = "######"
        Me.sprHP_Sheet1.Cells.Get(3, 20).CellType = MaskCellType22
        Me.sprHP_Sheet1.Cells.Get(4, 0).CellType = TextCellType26
        Me.sprHP_Sheet1.Cells.Get(4, 0).Value = "State *"
        Me.sprHP_Sheet1.Cells.Get(5, 0).CellType = TextCellType27
        Me.sprHP_Sheet1.Cells.Get(5, 0).Value = "Is the Property Co-Owned?"
        Me.sprHP_Sheet1.Cells.Get(5, 1).Value = False
        Picture1.Style = FarPoint.Win.RenderStyle.StretchAndScale
        Picture1.TransparencyColor = System.Drawing.Color.Empty
        Picture1.TransparencyTolerance = 0
        CheckBoxCellType1.BackgroundImage = Picture1
        Me.sprHP_Sheet1.Cells.Get(5, 6).CellType = CheckBoxCellType1
        Me.sprHP_Sheet1.Cells.Get(6, 0).CellType = TextCellType28
        Me.sprHP_Sheet1.Cells.Get(6, 0).Value = "Your % of share in the property"
        PercentCellType2.DecimalPlaces = 0
        PercentCellType2.MaximumValue = 100
        PercentCellType2.MinimumValue = 0
        Me.sprHP_Sheet1.Cells.Get(6, 17).CellType = PercentCellType2
        Me.sprHP_Sheet1.Cells.Get(7, 0).CellType = TextCellType29
        Me.sprHP_Sheet1.Cells.Get(7, 0).Value = "Details of Co-owner(s)"
        Me.sprHP_Sheet1.Cells.Get(8, 0).CellType = TextCellType30
        Me.sprHP_Sheet1.Cells.Get(8, 0).Value = "Portion of Let Out (%) *"
        Me.sprHP_Sheet1.Cells.Get(9, 0).CellType = TextCellType31
        Me.sprHP_Sheet1.Cells.Get(9, 0).Value = "Occupied for Residence (%) *"
        Me.sprHP_Sheet1.Cells.Get(10, 0).CellType = TextCellType32
        Me.sprHP_Sheet1.Cells.Get(10, 0).Value = "Self Occupied for Business (%) *"
        Me.sprHP_Sheet1.Cells.Get(11, 0).CellType = TextCellType33
        Me.sprHP_Sheet1.Cells.Get(11, 0).ForeColor = System.Drawing.Color.Black
        Me.sprHP_Sheet1.Cells.Get(11, 0).Value = "Annual Lettable Value (Entire Property)"
        TextCellType34.Multiline = True
        TextCellType34.WordWrap = True
        Me.sprHP_Sheet1.Cells.Get(12, 0).CellType = TextCellType34
        Me.sprHP_Sheet1.Cells.Get(12, 0).Value = "Rent actually Received or Receivable (Entire Property)"
        TextCellType35.Multiline = True
        TextCellType35.WordWrap = True
        Me.sprHP_Sheet1.Cells.Get(13, 0).CellType = TextCellType35
        Me.sprHP_Sheet1.Cells.Get(13, 0).Value = "Rent which cannot be realized"
        Me.sprHP_Sheet1.Cells.Get(14, 0).CellType = TextCellType36
        Me.sprHP_Sheet1.Cells.Get(14, 0).Value = "Municipal Taxes Paid (Entire Property)"
        Me.sprHP_Sheet1.Cells.Get(15, 0).Value = "Net Annual Value"
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = 99999999999999.0R
        NumberCellType2.ShowSeparator = True
        Me.sprHP_Sheet1.Cells.Get(15, 1).CellType = NumberCellType2
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = 99999999999999.0R
        NumberCellType3.ShowSeparator = True
        Me.sprHP_Sheet1.Cells.Get(15, 2).CellType = NumberCellType3
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.MaximumValue = 99999999999999.0R
        NumberCellType4.MinimumValue = 99999999999999.0R
        NumberCellType4.ShowSeparator = True
        Me.sprHP_Sheet1.Cells.Get(15, 3).CellType = NumberCellType4
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.MaximumValue = 99999999999999.0R
        NumberCellType5.MinimumValue = 99999999999999.0R
        NumberCellType5.ShowSeparator = True
        Me.sprHP_Sheet1.Cells.Get(15, 4).CellType = NumberCellType5
        NumberCellType6.DecimalPlaces = 0
        NumberCellType6.MaximumValue = 99999999999999.0R
        NumberCellType6.MinimumValue = 99999999999999.0R
        NumberCellType6.ShowSeparator = True
        Me.sprHP_Sheet1.Cells.Get(15, 5).CellType = NumberCellType6
        NumberCellType7.DecimalPlaces = 0
        NumberCellType7.MaximumValue = 99999999999999.0R
        NumberCellType7.MinimumValue = 99999999999999.0R
        NumberCellType7.ShowSeparator = True
        Me.sprHP_Sheet1.Cells.Get(15, 6).CellType = NumberCellType7
        NumberCellType8.DecimalPlaces = 0
        NumberCellType8.MaximumValue = 99999999999999.0R
        NumberCellType8.MinimumValue = 99999999999999.0R
        NumberCellType8.ShowSeparator = True
        Me.sprHP_Sheet1.Cells.Get(15, 7).CellType = NumberCellType8
        NumberCellType9.DecimalPlaces = 0
        NumberCellType9.MaximumValue = 99999999999999.0R
        NumberCellType9.MinimumValue = 99999999999999.0R
        NumberCellType9.ShowSeparator = True
        Me.sprHP_Sheet1.Cells.Get(15, 8).CellType = NumberCellType9
        NumberCellType10.DecimalPlaces = 0
        NumberCellType10.MaximumValue = 99999999999999.0R
        NumberCellType10.MinimumValue = 99999999999999.0R
        NumberCellType10.ShowSeparator = True
        Me.sprHP_Sheet1.Cells.Get(15, 9).CellType = NumberCellType10
        NumberCellType11.DecimalPlaces = 0
        NumberCellType11.MaximumValue = 99999999999999.0R
        NumberCellType11.MinimumValue = 99999999999999.0R
        NumberCellType11.ShowSeparator = True
        Me.sprHP_Sheet1.Cells.Get(15, 10).CellType = NumberCellType11
        NumberCellType12.DecimalPlaces = 0
        NumberCellType12.MaximumValue = 99999999999999.0R
        NumberCellType12.MinimumValue = 99999999999999.0R
        NumberCellType12.ShowSeparator = True
        Me.sprHP_Sheet1.Cells.Get(15, 11).CellType = NumberCellType12
        NumberCellType13.DecimalPlaces = 0
        NumberCellType13.MaximumValue = 99999999999999.0R
        NumberCellType13.MinimumValue = 99999999999999.0R
        NumberCellType13.ShowSeparator = True
        Me.sprHP_Sheet1.Cells.Get(15, 12).CellType = NumberCellType13
        NumberCellType14.DecimalPlaces = 0
        NumberCellType14.MaximumValue = 99999999999999.0R
        NumberCellType14.MinimumValue = 99999999999999.0R
        NumberCellType14.ShowSeparator = True
        Me.sprHP_Sheet1.Cells.Get(15, 13).CellType = NumberCellType14
        NumberCellType15.DecimalPlaces = 0
        NumberCellType15.MaximumValue = 99999999999999.0R
        NumberCellType15.MinimumValue = 99999999999999.0R
        NumberCellType15.ShowSeparator = True
        Me.sprHP_Sheet1.Cells.Get(15, 14).CellType = NumberCellType15
        NumberCellType16.DecimalPlaces = 0
        NumberCellType16.MaximumValue = 99999999999999.0R
        NumberCellType16.MinimumValue = 99999999999999.0R
        NumberCellType16.ShowSeparator = True
        Me.sprHP_Sheet1.Cells.Get(15, 15).CellType = NumberCellType16
        NumberCellType17.DecimalPlaces = 0
        NumberCellType17.MaximumValue = 99999999999999.0R
        NumberCellType17.MinimumValue = 99999999999999.0R
        NumberCellType17.ShowSeparator = True
        Me.sprHP_Sheet1.Cells.Get(15, 16).CellType = NumberCellType17
        NumberCellType18.DecimalPlaces = 0
        NumberCellType18.MaximumValue = 99999999999999.0R
        NumberCellType18.MinimumValue = 99999999999999.0R
        NumberCellType18.ShowSeparator = True
        Me.sprHP_Sheet1.Cells.Get(15, 17).CellType = NumberCellType18
        NumberCellType19.DecimalPlaces = 0
        NumberCellType19.MaximumValue = 99999999999999.0R
        NumberCellType19.MinimumValue = 99999999999999.0R
        NumberCellType19.ShowSeparator = True
        Me.sprHP_Sheet1.Cells.Get(15, 18).CellType = NumberCellType19
        NumberCellType20.DecimalPlaces = 0
        NumberCellType20.MaximumValue = 99999999999999.0R
        NumberCellType20.MinimumValue = 99999999999999.0R
        NumberCellType20.ShowSeparator = True
        Me.sprHP_Sheet1.Cells.Get(15, 19).CellType = NumberCellType20
        NumberCellType21.DecimalPlaces = 0
        NumberCellType21.MaximumValue = 99999999999999.0R
        NumberCellType21.MinimumValue = 99999999999999.0R
        NumberCellType21.ShowSeparator = True
        Me.sprHP_Sheet1.Cells.Get(15, 20).CellType = NumberCellType21
        Me.sprHP_Sheet1.Cells.Get(16, 0).CellType = TextCellType37
        Me.sprHP_Sheet1.Cells.Get(16, 0).Value = "Income chargeable in own hands"
        Me.sprHP_Sheet1.Cells.Get(17, 0).CellType = TextCellType38
        Me.sprHP_Sheet1.Cells.Get(17, 0).Value = "30% of the annual value (u/s 24)"
        Me.sprHP_Sheet1.Cells.Get(18, 0).CellType = TextCellType39
        Me.sprHP_Sheet1.Cells.Get(18, 0).Value = "Interest Borrowed Capital Details"
        Me.sprHP_Sheet1.Cells.Get(19, 0).CellType = TextCellType40
        Me.sprHP_Sheet1.Cells.Get(19, 0).Value = "Amount of Deduction"
        TextCellType41.Multiline = True
        TextCellType41.WordWrap = True
        Me.sprHP_Sheet1.Cells.Get(20, 0).CellType = TextCellType41
        Me.sprHP_Sheet1.Cells.Get(20, 0).Value = "Interest on Borrowed Capital(Assessee's Share Only)"
        Me.sprHP_Sheet1.Cells.Get(21, 0).CellType = TextCellType42
        Me.sprHP_Sheet1.Cells.Get(21, 0).Value = "Capital Borrowed"
        Me.sprHP_Sheet1.Cells.Get(22, 0).CellType = TextCellType43
        Me.sprHP_Sheet1.Cells.Get(22, 0).Note = "Deduction equally in 5 years.Enter the total of Interest paid during the Preconstruction Period"
        Me.sprHP_Sheet1.Cells.Get(22, 0).Value = "Total Interest of Preconstruction Period"
        Me.sprHP_Sheet1.Cells.Get(23, 0).Value = "      - Amount of Capital Borrowed"
        Me.sprHP_Sheet1.Cells.Get(24, 0).CellType = TextCellType44
        Me.sprHP_Sheet1.Cells.Get(24, 0).Value = "      - Rate of Interest per annum"
        Me.sprHP_Sheet1.Cells.Get(25, 0).Value = "      - Date of Borrowing"
        DateTimeCellType1.Calendar = CType(resources.GetObject("DateTimeCellType1.Calendar"), System.Globalization.Calendar)
        DateTimeCellType1.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType1.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType1.DateDefault = New Date(2014, 4, 21, 12, 14, 38, 0)
        DateTimeCellType1.TimeDefault = New Date(2014, 4, 21, 12, 14, 38, 0)
        Me.sprHP_Sheet1.Cells.Get(25, 1).CellType = DateTimeCellType1
        DateTimeCellType2.Calendar = CType(resources.GetObject("DateTimeCellType2.Calendar"), System.Globalization.Calendar)
        DateTimeCellType2.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType2.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType2.DateDefault = New Date(2014, 4, 21, 12, 14, 38, 0)
        DateTimeCellType2.TimeDefault = New Date(2014, 4, 21, 12, 14, 38, 0)
        Me.sprHP_Sheet1.Cells.Get(25, 2).CellType = DateTimeCellType2
        DateTimeCellType3.Calendar = CType(resources.GetObject("DateTimeCellType3.Calendar"), System.Globalization.Calendar)
        DateTimeCellType3.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType3.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType3.DateDefault = New Date(2014, 4, 21, 12, 14, 38, 0)
        DateTimeCellType3.TimeDefault = New Date(2014, 4, 21, 12, 14, 38, 0)
        Me.sprHP_Sheet1.Cells.Get(25, 3).CellType = DateTimeCellType3
        DateTimeCellType4.Calendar = CType(resources.GetObject("DateTimeCellType4.Calendar"), System.Globalization.Calendar)
        DateTimeCellType4.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType4.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType4.DateDefault = New Date(2014, 4, 21, 12, 14, 38, 0)
        DateTimeCellType4.TimeDefault = New Date(2014, 4, 21, 12, 14, 38, 0)
        Me.sprHP_Sheet1.Cells.Get(25, 4).CellType = DateTimeCellType4
        DateTimeCellType5.Calendar = CType(resources.GetObject("DateTimeCellType5.Calendar"), System.Globalization.Calendar)
        DateTimeCellType5.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType5.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType5.DateDefault = New Date(2014, 4, 21, 12, 14, 38, 0)
        DateTimeCellType5.TimeDefault = New Date(2014, 4, 21, 12, 14, 38, 0)
        Me.sprHP_Sheet1.Cells.Get(25, 5).CellType = DateTimeCellType5
        DateTimeCellType6.Calendar = CType(resources.GetObject("DateTimeCellType6.Calendar"), System.Globalization.Calendar)
        DateTimeCellType6.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType6.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType6.DateDefault = New Date(2014, 4, 21, 12, 14, 38, 0)
        DateTimeCellType6.TimeDefault = New Date(2014, 4, 21, 12, 14, 38, 0)
        Me.sprHP_Sheet1.Cells.Get(25, 6).CellType = DateTimeCellType6
        DateTimeCellType7.Calendar = CType(resources.GetObject("DateTimeCellType7.Calendar"), System.Globalization.Calendar)
        DateTimeCellType7.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType7.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType7.DateDefault = New Date(2014, 4, 21, 12, 14, 38, 0)
        DateTimeCellType7.TimeDefault = New Date(2014, 4, 21, 12, 14, 38, 0)
        Me.sprHP_Sheet1.Cells.Get(25, 7).CellType = DateTimeCellType7
        DateTimeCellType8.Calendar = CType(resources.GetObject("DateTimeCellType8.Calendar"), System.Globalization.Calendar)
        DateTimeCellType8.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType8.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType8.DateDefault = New Date(2014, 4, 21, 12, 14, 38, 0)
        DateTimeCellType8.TimeDefault = New Date(2014, 4, 21, 12, 14, 38, 0)
        Me.sprHP_Sheet1.Cells.Get(25, 8).CellType = DateTimeCellType8
        DateTimeCellType9.Calendar = CType(resources.GetObject("DateTimeCellType9.Calendar"), System.Globalization.Calendar)
        DateTimeCellType9.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType9.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType9.DateDefault = New Date(2014, 4, 21, 12, 14, 38, 0)
        DateTimeCellType9.TimeDefault = New Date(2014, 4, 21, 12, 14, 38, 0)
        Me.sprHP_Sheet1.Cells.Get(25, 9).CellType = DateTimeCellType9
        DateTimeCellType10.Calendar = CType(resources.GetObject("DateTimeCellType10.Calendar"), System.Globalization.Calendar)
        DateTimeCellType10.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType10.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType10.DateDefault = New Date(2014, 4, 21, 12, 14, 38, 0)
        DateTimeCellType10.TimeDefault = New Date(2014, 4, 21, 12, 14, 38, 0)
        Me.sprHP_Sheet1.Cells.Get(25, 10).CellType = DateTimeCellType10
        DateTimeCellType11.Calendar = CType(resources.GetObject("DateTimeCellType11.Calendar"), System.Globalization.Calendar)
        DateTimeCellType11.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType11.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType11.DateDefault = New Date(2014, 4, 21, 12, 14, 38, 0)
        DateTimeCellType11.TimeDefault = New Date(2014, 4, 21, 12, 14, 38, 0)
        Me.sprHP_Sheet1.Cells.Get(25, 11).CellType = DateTimeCellType11
        DateTimeCellType12.Calendar = CType(resources.GetObject("DateTimeCellType12.Calendar"), System.Globalization.Calendar)
        DateTimeCellType12.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType12.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType12.DateDefault = New Date(2014, 4, 21, 12, 14, 38, 0)
        DateTimeCellType12.TimeDefault = New Date(2014, 4, 21, 12, 14, 38, 0)
        Me.sprHP_Sheet1.Cells.Get(25, 12).CellType = DateTimeCellType12
        DateTimeCellType13.Calendar = CType(resources.GetObject("DateTimeCellType13.Calendar"), System.Globalization.Calendar)
        DateTimeCellType13.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType13.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType13.DateDefault = New Date(2014, 4, 21, 12, 14, 38, 0)
        DateTimeCellType13.TimeDefault = New Date(2014, 4, 21, 12, 14, 38, 0)
        Me.sprHP_Sheet1.Cells.Get(25, 13).CellType = DateTimeCellType13
        DateTimeCellType14.Calendar = CType(resources.GetObject("DateTimeCellType14.Calendar"), System.Globalization.Calendar)
        DateTimeCellType14.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType14.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType14.DateDefault = New Date(2014, 4, 21, 12, 14, 38, 0)
        DateTimeCellType14.TimeDefault = New Date(2014, 4, 21, 12, 14, 38, 0)
        Me.sprHP_Sheet1.Cells.Get(25, 14).CellType = DateTimeCellType14
        DateTimeCellType15.Calendar = CType(resources.GetObject("DateTimeCellType15.Calendar"), System.Globalization.Calendar)
        DateTimeCellType15.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType15.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType15.DateDefault = New Date(2014, 4, 21, 12, 14, 38, 0)
        DateTimeCellType15.TimeDefault = New Date(2014, 4, 21, 12, 14, 38, 0)
        Me.sprHP_Sheet1.Cells.Get(25, 15).CellType = DateTimeCellType15
        DateTimeCellType16.Calendar = CType(resources.GetObject("DateTimeCellType16.Calendar"), System.Globalization.Calendar)
        DateTimeCellType16.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType16.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType16.DateDefault = New Date(2014, 4, 21, 12, 14, 38, 0)
        DateTimeCellType16.TimeDefault = New Date(2014, 4, 21, 12, 14, 38, 0)
        Me.sprHP_Sheet1.Cells.Get(25, 16).CellType = DateTimeCellType16
        DateTimeCellType17.Calendar = CType(resources.GetObject("DateTimeCellType17.Calendar"), System.Globalization.Calendar)
        DateTimeCellType17.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType17.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType17.DateDefault = New Date(2014, 4, 21, 12, 14, 38, 0)
        DateTimeCellType17.TimeDefault = New Date(2014, 4, 21, 12, 14, 38, 0)
        Me.sprHP_Sheet1.Cells.Get(25, 17).CellType = DateTimeCellType17
        DateTimeCellType18.Calendar = CType(resources.GetObject("DateTimeCellType18.Calendar"), System.Globalization.Calendar)
        DateTimeCellType18.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType18.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType18.DateDefault = New Date(2014, 4, 21, 12, 14, 38, 0)
        DateTimeCellType18.TimeDefault = New Date(2014, 4, 21, 12, 14, 38, 0)
        Me.sprHP_Sheet1.Cells.Get(25, 18).CellType = DateTimeCellType18
        DateTimeCellType19.Calendar = CType(resources.GetObject("DateTimeCellType19.Calendar"), System.Globalization.Calendar)
        DateTimeCellType19.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType19.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType19.DateDefault = New Date(2014, 4, 21, 12, 14, 38, 0)
        DateTimeCellType19.TimeDefault = New Date(2014, 4, 21, 12, 14, 38, 0)
        Me.sprHP_Sheet1.Cells.Get(25, 19).CellType = DateTimeCellType19
        DateTimeCellType20.Calendar = CType(resources.GetObject("DateTimeCellType20.Calendar"), System.Globalization.Calendar)
        DateTimeCellType20.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType20.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType20.DateDefault = New Date(2014, 4, 21, 12, 14, 38, 0)
        DateTimeCellType20.TimeDefault = New Date(2014, 4, 21, 12, 14, 38, 0)
        Me.sprHP_Sheet1.Cells.Get(25, 20).CellType = DateTimeCellType20
        TextCellType45.Multiline = True
        TextCellType45.WordWrap = True
        Me.sprHP_Sheet1.Cells.Get(26, 0).CellType = TextCellType45
        Me.sprHP_Sheet1.Cells.Get(26, 0).Value = "      - Date of Complition of Construction or Repayment which ever is earlier"
        DateTimeCellType21.Calendar = CType(resources.GetObject("DateTimeCellType21.Calendar"), System.Globalization.Calendar)
        DateTimeCellType21.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType21.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType21.DateDefault = New Date(2014, 4, 21, 12, 15, 2, 0)
        DateTimeCellType21.TimeDefault = New Date(2014, 4, 21, 12, 15, 2, 0)
        Me.sprHP_Sheet1.Cells.Get(26, 1).CellType = DateTimeCellType21
        DateTimeCellType22.Calendar = CType(resources.GetObject("DateTimeCellType22.Calendar"), System.Globalization.Calendar)
        DateTimeCellType22.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType22.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType22.DateDefault = New Date(2014, 4, 21, 12, 15, 2, 0)
        DateTimeCellType22.TimeDefault = New Date(2014, 4, 21, 12, 15, 2, 0)
        Me.sprHP_Sheet1.Cells.Get(26, 2).CellType = DateTimeCellType22
        DateTimeCellType23.Calendar = CType(resources.GetObject("DateTimeCellType23.Calendar"), System.Globalization.Calendar)
        DateTimeCellType23.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType23.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType23.DateDefault = New Date(2014, 4, 21, 12, 15, 2, 0)
        DateTimeCellType23.TimeDefault = New Date(2014, 4, 21, 12, 15, 2, 0)
        Me.sprHP_Sheet1.Cells.Get(26, 3).CellType = DateTimeCellType23
        DateTimeCellType24.Calendar = CType(resources.GetObject("DateTimeCellType24.Calendar"), System.Globalization.Calendar)
        DateTimeCellType24.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType24.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType24.DateDefault = New Date(2014, 4, 21, 12, 15, 2, 0)
        DateTimeCellType24.TimeDefault = New Date(2014, 4, 21, 12, 15, 2, 0)
        Me.sprHP_Sheet1.Cells.Get(26, 4).CellType = DateTimeCellType24
        DateTimeCellType25.Calendar = CType(resources.GetObject("DateTimeCellType25.Calendar"), System.Globalization.Calendar)
        DateTimeCellType25.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType25.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType25.DateDefault = New Date(2014, 4, 21, 12, 15, 2, 0)
        DateTimeCellType25.TimeDefault = New Date(2014, 4, 21, 12, 15, 2, 0)
        Me.sprHP_Sheet1.Cells.Get(26, 5).CellType = DateTimeCellType25
        DateTimeCellType26.Calendar = CType(resources.GetObject("DateTimeCellType26.Calendar"), System.Globalization.Calendar)
        DateTimeCellType26.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType26.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType26.DateDefault = New Date(2014, 4, 21, 12, 15, 2, 0)
        DateTimeCellType26.TimeDefault = New Date(2014, 4, 21, 12, 15, 2, 0)
        Me.sprHP_Sheet1.Cells.Get(26, 6).CellType = DateTimeCellType26
        DateTimeCellType27.Calendar = CType(resources.GetObject("DateTimeCellType27.Calendar"), System.Globalization.Calendar)
        DateTimeCellType27.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType27.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType27.DateDefault = New Date(2014, 4, 21, 12, 15, 2, 0)
        DateTimeCellType27.TimeDefault = New Date(2014, 4, 21, 12, 15, 2, 0)
        Me.sprHP_Sheet1.Cells.Get(26, 7).CellType = DateTimeCellType27
        DateTimeCellType28.Calendar = CType(resources.GetObject("DateTimeCellType28.Calendar"), System.Globalization.Calendar)
        DateTimeCellType28.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType28.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType28.DateDefault = New Date(2014, 4, 21, 12, 15, 2, 0)
        DateTimeCellType28.TimeDefault = New Date(2014, 4, 21, 12, 15, 2, 0)
        Me.sprHP_Sheet1.Cells.Get(26, 8).CellType = DateTimeCellType28
        DateTimeCellType29.Calendar = CType(resources.GetObject("DateTimeCellType29.Calendar"), System.Globalization.Calendar)
        DateTimeCellType29.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType29.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType29.DateDefault = New Date(2014, 4, 21, 12, 15, 2, 0)
        DateTimeCellType29.TimeDefault = New Date(2014, 4, 21, 12, 15, 2, 0)
        Me.sprHP_Sheet1.Cells.Get(26, 9).CellType = DateTimeCellType29
        DateTimeCellType30.Calendar = CType(resources.GetObject("DateTimeCellType30.Calendar"), System.Globalization.Calendar)
        DateTimeCellType30.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType30.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType30.DateDefault = New Date(2014, 4, 21, 12, 15, 2, 0)
        DateTimeCellType30.TimeDefault = New Date(2014, 4, 21, 12, 15, 2, 0)
        Me.sprHP_Sheet1.Cells.Get(26, 10).CellType = DateTimeCellType30
        DateTimeCellType31.Calendar = CType(resources.GetObject("DateTimeCellType31.Calendar"), System.Globalization.Calendar)
        DateTimeCellType31.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType31.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType31.DateDefault = New Date(2014, 4, 21, 12, 15, 2, 0)
        DateTimeCellType31.TimeDefault = New Date(2014, 4, 21, 12, 15, 2, 0)
        Me.sprHP_Sheet1.Cells.Get(26, 11).CellType = DateTimeCellType31
        DateTimeCellType32.Calendar = CType(resources.GetObject("DateTimeCellType32.Calendar"), System.Globalization.Calendar)
        DateTimeCellType32.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType32.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType32.DateDefault = New Date(2014, 4, 21, 12, 15, 2, 0)
        DateTimeCellType32.TimeDefault = New Date(2014, 4, 21, 12, 15, 2, 0)
        Me.sprHP_Sheet1.Cells.Get(26, 12).CellType = DateTimeCellType32
        DateTimeCellType33.Calendar = CType(resources.GetObject("DateTimeCellType33.Calendar"), System.Globalization.Calendar)
        DateTimeCellType33.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType33.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType33.DateDefault = New Date(2014, 4, 21, 12, 15, 2, 0)
        DateTimeCellType33.TimeDefault = New Date(2014, 4, 21, 12, 15, 2, 0)
        Me.sprHP_Sheet1.Cells.Get(26, 13).CellType = DateTimeCellType33
        DateTimeCellType34.Calendar = CType(resources.GetObject("DateTimeCellType34.Calendar"), System.Globalization.Calendar)
        DateTimeCellType34.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType34.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType34.DateDefault = New Date(2014, 4, 21, 12, 15, 2, 0)
        DateTimeCellType34.TimeDefault = New Date(2014, 4, 21, 12, 15, 2, 0)
        Me.sprHP_Sheet1.Cells.Get(26, 14).CellType = DateTimeCellType34
        DateTimeCellType35.Calendar = CType(resources.GetObject("DateTimeCellType35.Calendar"), System.Globalization.Calendar)
        DateTimeCellType35.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType35.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType35.DateDefault = New Date(2014, 4, 21, 12, 15, 2, 0)
        DateTimeCellType35.TimeDefault = New Date(2014, 4, 21, 12, 15, 2, 0)
        Me.sprHP_Sheet1.Cells.Get(26, 15).CellType = DateTimeCellType35
        DateTimeCellType36.Calendar = CType(resources.GetObject("DateTimeCellType36.Calendar"), System.Globalization.Calendar)
        DateTimeCellType36.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType36.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType36.DateDefault = New Date(2014, 4, 21, 12, 15, 2, 0)
        DateTimeCellType36.TimeDefault = New Date(2014, 4, 21, 12, 15, 2, 0)
        Me.sprHP_Sheet1.Cells.Get(26, 16).CellType = DateTimeCellType36
        DateTimeCellType37.Calendar = CType(resources.GetObject("DateTimeCellType37.Calendar"), System.Globalization.Calendar)
        DateTimeCellType37.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType37.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType37.DateDefault = New Date(2014, 4, 21, 12, 15, 2, 0)
        DateTimeCellType37.TimeDefault = New Date(2014, 4, 21, 12, 15, 2, 0)
        Me.sprHP_Sheet1.Cells.Get(26, 17).CellType = DateTimeCellType37
        DateTimeCellType38.Calendar = CType(resources.GetObject("DateTimeCellType38.Calendar"), System.Globalization.Calendar)
        DateTimeCellType38.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType38.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType38.DateDefault = New Date(2014, 4, 21, 12, 15, 2, 0)
        DateTimeCellType38.TimeDefault = New Date(2014, 4, 21, 12, 15, 2, 0)
        Me.sprHP_Sheet1.Cells.Get(26, 18).CellType = DateTimeCellType38
        DateTimeCellType39.Calendar = CType(resources.GetObject("DateTimeCellType39.Calendar"), System.Globalization.Calendar)
        DateTimeCellType39.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType39.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType39.DateDefault = New Date(2014, 4, 21, 12, 15, 2, 0)
        DateTimeCellType39.TimeDefault = New Date(2014, 4, 21, 12, 15, 2, 0)
        Me.sprHP_Sheet1.Cells.Get(26, 19).CellType = DateTimeCellType39
        DateTimeCellType40.Calendar = CType(resources.GetObject("DateTimeCellType40.Calendar"), System.Globalization.Calendar)
        DateTimeCellType40.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType40.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType40.DateDefault = New Date(2014, 4, 21, 12, 15, 2, 0)
        DateTimeCellType40.TimeDefault = New Date(2014, 4, 21, 12, 15, 2, 0)
        Me.sprHP_Sheet1.Cells.Get(26, 20).CellType = DateTimeCellType40
        TextCellType46.Multiline = True
        TextCellType46.WordWrap = True
        Me.sprHP_Sheet1.Cells.Get(27, 0).CellType = TextCellType46
        Me.sprHP_Sheet1.Cells.Get(27, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHP_Sheet1.Cells.Get(27, 0).Note = "Arrears/Unrealised rent received during the year less 30%"
        Me.sprHP_Sheet1.Cells.Get(27, 0).Value = "Arrears rent received"
        Me.sprHP_Sheet1.Cells.Get(28, 0).CellType = TextCellType47
        Me.sprHP_Sheet1.Cells.Get(28, 0).Value = "Income from House Property "
        Me.sprHP_Sheet1.Cells.Get(29, 0).CellType = TextCellType48
        Me.sprHP_Sheet1.Cells.Get(29, 0).Note = resources.GetString("resource.Note")
        Me.sprHP_Sheet1.Cells.Get(29, 0).Value = "Eligible for Deduction u/s 80EE"
        Me.sprHP_Sheet1.Cells.Get(30, 0).Note = "80EE=(Interest Payable-deduction claimed u/s 24)Maximum deduction :Rs. 1 Lakh"
        Me.sprHP_Sheet1.Cells.Get(30, 0).Value = "Deduction u/s 80EE"
        NumberCellType22.DecimalPlaces = 0
        NumberCellType22.MaximumValue = 99999999999999.0R
        NumberCellType22.MinimumValue = -99999999999999.0R
        Me.sprHP_Sheet1.Cells.Get(30, 1).CellType = NumberCellType22
        NumberCellType23.DecimalPlaces = 0
        NumberCellType23.MaximumValue = 99999999999999.0R
        NumberCellType23.MinimumValue = -99999999999999.0R
        Me.sprHP_Sheet1.Cells.Get(30, 2).CellType = NumberCellType23
        NumberCellType24.DecimalPlaces = 0
        NumberCellType24.MaximumValue = 99999999999999.0R
        NumberCellType24.MinimumValue = -99999999999999.0R
        Me.sprHP_Sheet1.Cells.Get(30, 3).CellType = NumberCellType24
        NumberCellType25.DecimalPlaces = 0
        NumberCellType25.MaximumValue = 99999999999999.0R
        NumberCellType25.MinimumValue = -99999999999999.0R
        Me.sprHP_Sheet1.Cells.Get(30, 4).CellType = NumberCellType25
        NumberCellType26.DecimalPlaces = 0
        NumberCellType26.MaximumValue = 99999999999999.0R
        NumberCellType26.MinimumValue = -99999999999999.0R
        Me.sprHP_Sheet1.Cells.Get(30, 5).CellType = NumberCellType26
        NumberCellType27.DecimalPlaces = 0
        NumberCellType27.MaximumValue = 99999999999999.0R
        NumberCellType27.MinimumValue = -99999999999999.0R
        Me.sprHP_Sheet1.Cells.Get(30, 6).CellType = NumberCellType27
        NumberCellType28.DecimalPlaces = 0
        NumberCellType28.MaximumValue = 99999999999999.0R
        NumberCellType28.MinimumValue = -99999999999999.0R
        Me.sprHP_Sheet1.Cells.Get(30, 7).CellType = NumberCellType28
        NumberCellType29.DecimalPlaces = 0
        NumberCellType29.MaximumValue = 99999999999999.0R
        NumberCellType29.MinimumValue = -99999999999999.0R
        Me.sprHP_Sheet1.Cells.Get(30, 8).CellType = NumberCellType29
        NumberCellType30.DecimalPlaces = 0
        NumberCellType30.MaximumValue = 99999999999999.0R
        NumberCellType30.MinimumValue = -99999999999999.0R
        Me.sprHP_Sheet1.Cells.Get(30, 9).CellType = NumberCellType30
        NumberCellType31.DecimalPlaces = 0
        NumberCellType31.MaximumValue = 99999999999999.0R
        NumberCellType31.MinimumValue = -99999999999999.0R
        Me.sprHP_Sheet1.Cells.Get(30, 10).CellType = NumberCellType31
        NumberCellType32.DecimalPlaces = 0
        NumberCellType32.MaximumValue = 99999999999999.0R
        NumberCellType32.MinimumValue = -99999999999999.0R
        Me.sprHP_Sheet1.Cells.Get(30, 11).CellType = NumberCellType32
        NumberCellType33.DecimalPlaces = 0
        NumberCellType33.MaximumValue = 99999999999999.0R
        NumberCellType33.MinimumValue = -99999999999999.0R
        Me.sprHP_Sheet1.Cells.Get(30, 12).CellType = NumberCellType33
        NumberCellType34.DecimalPlaces = 0
        NumberCellType34.MaximumValue = 99999999999999.0R
        NumberCellType34.MinimumValue = -99999999999999.0R
        Me.sprHP_Sheet1.Cells.Get(30, 13).CellType = NumberCellType34
        NumberCellType35.DecimalPlaces = 0
        NumberCellType35.MaximumValue = 99999999999999.0R
        NumberCellType35.MinimumValue = -99999999999999.0R
        Me.sprHP_Sheet1.Cells.Get(30, 14).CellType = NumberCellType35
        NumberCellType36.DecimalPlaces = 0
        NumberCellType36.MaximumValue = 99999999999999.0R
        NumberCellType36.MinimumValue = -99999999999999.0R
        Me.sprHP_Sheet1.Cells.Get(30, 15).CellType = NumberCellType36
        NumberCellType37.DecimalPlaces = 0
        NumberCellType37.MaximumValue = 99999999999999.0R
        NumberCellType37.MinimumValue = -99999999999999.0R
        Me.sprHP_Sheet1.Cells.Get(30, 16).CellType = NumberCellType37
        NumberCellType38.DecimalPlaces = 0
        NumberCellType38.MaximumValue = 99999999999999.0R
        NumberCellType38.MinimumValue = -99999999999999.0R
        Me.sprHP_Sheet1.Cells.Get(30, 17).CellType = NumberCellType38
        NumberCellType39.DecimalPlaces = 0
        NumberCellType39.MaximumValue = 99999999999999.0R
        NumberCellType39.MinimumValue = -99999999999999.0R
        Me.sprHP_Sheet1.Cells.Get(30, 18).CellType = NumberCellType39
        NumberCellType40.DecimalPlaces = 0
        NumberCellType40.MaximumValue = 99999999999999.0R
        NumberCellType40.MinimumValue = -99999999999999.0R
        Me.sprHP_Sheet1.Cells.Get(30, 19).CellType = NumberCellType40
        NumberCellType41.DecimalPlaces = 0
        NumberCellType41.MaximumValue = 99999999999999.0R
        NumberCellType41.MinimumValue = -99999999999999.0R
        Me.sprHP_Sheet1.Cells.Get(30, 20).CellType = NumberCellType41
        Me.sprHP_Sheet1.Cells.Get(31, 0).CellType = TextCellType49
        Me.sprHP_Sheet1.Cells.Get(31, 0).Value = "Tenant Details"
        Me.sprHP_Sheet1.Cells.Get(32, 0).CellType = TextCellType50
        Me.sprHP_Sheet1.Cells.Get(32, 0).Value = "Country Name"
        Me.sprHP_Sheet1.Cells.Get(33, 0).Value = "Zip Code"
        Me.sprHP_Sheet1.Cells.Get(34, 0).CellType = TextCellType51
        Me.sprHP_Sheet1.Cells.Get(34, 0).Value = "Owner of the Property"
        Me.sprHP_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Numbers
        Me.sprHP_Sheet1.ColumnHeader.Cells.Get(0, 0).BackColor = System.Drawing.Color.Transparent
        Me.sprHP_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprHP_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Property Details"
        Me.sprHP_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprHP_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprHP_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Transparent
        TextCellType52.MaxLength = 60000
        Me.sprHP_Sheet1.Columns.Get(0).CellType = TextCellType52
        Me.sprHP_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprHP_Sheet1.Columns.Get(0).Label = "Property Details"
        Me.sprHP_Sheet1.Columns.Get(0).Locked = True
        Me.sprHP_Sheet1.Columns.Get(0).Width = 257.0!
        Me.sprHP_Sheet1.Columns.Get(1).Width = 122.0!
        Me.sprHP_Sheet1.Columns.Get(2).Width = 122.0!
        Me.sprHP_Sheet1.Columns.Get(3).Width = 122.0!
        Me.sprHP_Sheet1.Columns.Get(4).Width = 122.0!
        Me.sprHP_Sheet1.Columns.Get(5).Width = 122.0!
        Me.sprHP_Sheet1.Columns.Get(6).Width = 122.0!
        Me.sprHP_Sheet1.Columns.Get(7).Width = 122.0!
        Me.sprHP_Sheet1.Columns.Get(8).Width = 122.0!
        Me.sprHP_Sheet1.Columns.Get(9).Width = 122.0!
        Me.sprHP_Sheet1.Columns.Get(10).Width = 122.0!
        Me.sprHP_Sheet1.Columns.Get(11).Width = 122.0!
        Me.sprHP_Sheet1.Columns.Get(12).Width = 122.0!
        Me.sprHP_Sheet1.Columns.Get(13).Width = 122.0!
        Me.sprHP_Sheet1.Columns.Get(14).Width = 122.0!
        Me.sprHP_Sheet1.Columns.Get(15).Width = 122.0!
        Me.sprHP_Sheet1.Columns.Get(16).Width = 122.0!
        Me.sprHP_Sheet1.Columns.Get(17).Width = 122.0!
        Me.sprHP_Sheet1.Columns.Get(18).Width = 122.0!
        Me.sprHP_Sheet1.Columns.Get(19).Width = 122.0!
        Me.sprHP_Sheet1.Columns.Get(20).Width = 122.0!
        Me.sprHP_Sheet1.FrozenColumnCount = 1
        Me.sprHP_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprHP_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprHP_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprHP_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprHP_Sheet1.RowHeader.Visible = False
        ComboBoxCellType4.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType4.Editable = True
        ComboBoxCellType4.Items = New String() {"House", "Flat", "Shop", "Show Room", "Godown", "Commercial Complex"}
        Me.sprHP_Sheet1.Rows.Get(0).CellType = ComboBoxCellType4
        Me.sprHP_Sheet1.Rows.Get(0).Height = 21.0!
        Me.sprHP_Sheet1.Rows.Get(1).CellType = TextCellType53
        Me.sprHP_Sheet1.Rows.Get(1).Height = 21.0!
        TextCellType54.MaxLength = 500
        TextCellType54.WordWrap = True
        Me.sprHP_Sheet1.Rows.Get(2).CellType = TextCellType54
        Me.sprHP_Sheet1.Rows.Get(2).Height = 21.0!
        NumberCellType42.DecimalPlaces = 0
        NumberCellType42.MaximumValue = 999999
        NumberCellType42.MinimumValue = -999999
        Me.sprHP_Sheet1.Rows.Get(3).CellType = NumberCellType42
        Me.sprHP_Sheet1.Rows.Get(3).Height = 21.0!
        ComboBoxCellType5.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType5.ListWidth = 0
        ComboBoxCellType5.MaxDrop = 15
        Me.sprHP_Sheet1.Rows.Get(4).CellType = ComboBoxCellType5
        Me.sprHP_Sheet1.Rows.Get(4).Height = 21.0!
        Picture2.AlignHorz = FarPoint.Win.HorizontalAlignment.Center
        Picture2.AlignVert = FarPoint.Win.VerticalAlignment.Center
        Picture2.TransparencyColor = System.Drawing.Color.Empty
        Picture2.TransparencyTolerance = 0
        CheckBoxCellType2.BackgroundImage = Picture2
        Me.sprHP_Sheet1.Rows.Get(5).CellType = CheckBoxCellType2
        PercentCellType3.DecimalPlaces = 2
        PercentCellType3.MaximumValue = 1
        PercentCellType3.MinimumValue = 0
        Me.sprHP_Sheet1.Rows.Get(6).CellType = PercentCellType3
        Me.sprHP_Sheet1.Rows.Get(6).Locked = True
        ButtonCellType1.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType1.Text = "Details"
        Me.sprHP_Sheet1.Rows.Get(7).CellType = ButtonCellType1
        PercentCellType4.DecimalPlaces = 0
        PercentCellType4.MaximumValue = 1
        PercentCellType4.MinimumValue = 0
        Me.sprHP_Sheet1.Rows.Get(8).CellType = PercentCellType4
        Me.sprHP_Sheet1.Rows.Get(8).Height = 21.0!
        PercentCellType5.DecimalPlaces = 0
        PercentCellType5.MaximumValue = 1
        PercentCellType5.MinimumValue = 0
        Me.sprHP_Sheet1.Rows.Get(9).CellType = PercentCellType5
        Me.sprHP_Sheet1.Rows.Get(9).Height = 21.0!
        PercentCellType6.DecimalPlaces = 0
        PercentCellType6.MaximumValue = 1
        PercentCellType6.MinimumValue = 0
        Me.sprHP_Sheet1.Rows.Get(10).CellType = PercentCellType6
        Me.sprHP_Sheet1.Rows.Get(10).Height = 21.0!
        NumberCellType43.DecimalPlaces = 0
        NumberCellType43.MaximumValue = 99999999999999.0R
        NumberCellType43.MinimumValue = -99999999999999.0R
        NumberCellType43.ShowSeparator = True
        Me.sprHP_Sheet1.Rows.Get(11).CellType = NumberCellType43
        Me.sprHP_Sheet1.Rows.Get(11).Height = 21.0!
        NumberCellType44.DecimalPlaces = 0
        NumberCellType44.MaximumValue = 99999999999999.0R
        NumberCellType44.MinimumValue = 0
        NumberCellType44.ShowSeparator = True
        Me.sprHP_Sheet1.Rows.Get(12).CellType = NumberCellType44
        Me.sprHP_Sheet1.Rows.Get(12).Height = 36.0!
        NumberCellType45.DecimalPlaces = 0
        NumberCellType45.MaximumValue = 99999999999999.0R
        NumberCellType45.MinimumValue = 0
        Me.sprHP_Sheet1.Rows.Get(13).CellType = NumberCellType45
        Me.sprHP_Sheet1.Rows.Get(13).Height = 22.0!
        NumberCellType46.DecimalPlaces = 0
        NumberCellType46.MaximumValue = 99999999999999.0R
        NumberCellType46.MinimumValue = -99999999999999.0R
        NumberCellType46.ShowSeparator = True
        Me.sprHP_Sheet1.Rows.Get(14).CellType = NumberCellType46
        Me.sprHP_Sheet1.Rows.Get(14).Height = 21.0!
        Me.sprHP_Sheet1.Rows.Get(15).Height = 21.0!
        NumberCellType47.DecimalPlaces = 0
        NumberCellType47.MaximumValue = 99999999999999.0R
        NumberCellType47.MinimumValue = -99999999999999.0R
        NumberCellType47.ShowSeparator = True
        Me.sprHP_Sheet1.Rows.Get(16).CellType = NumberCellType47
        NumberCellType48.DecimalPlaces = 0
        NumberCellType48.MaximumValue = 99999999999999.0R
        NumberCellType48.MinimumValue = -99999999999999.0R
        NumberCellType48.ShowSeparator = True
        Me.sprHP_Sheet1.Rows.Get(17).CellType = NumberCellType48
        Me.sprHP_Sheet1.Rows.Get(17).Height = 18.0!
        ButtonCellType2.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType2.Text = "Details"
        Me.sprHP_Sheet1.Rows.Get(18).CellType = ButtonCellType2
        Me.sprHP_Sheet1.Rows.Get(18).Height = 21.0!
        NumberCellType49.DecimalPlaces = 0
        NumberCellType49.MaximumValue = 9999999999999.0R
        NumberCellType49.MinimumValue = -99999999999999.0R
        NumberCellType49.ShowSeparator = True
        Me.sprHP_Sheet1.Rows.Get(19).CellType = NumberCellType49
        Me.sprHP_Sheet1.Rows.Get(19).Height = 21.0!
        Me.sprHP_Sheet1.Rows.Get(19).Visible = False
        NumberCellType50.DecimalPlaces = 0
        NumberCellType50.MaximumValue = 99999999999999.0R
        NumberCellType50.MinimumValue = -99999999999999.0R
        NumberCellType50.ShowSeparator = True
        Me.sprHP_Sheet1.Rows.Get(20).CellType = NumberCellType50
        Me.sprHP_Sheet1.Rows.Get(20).Height = 35.0!
        ComboBoxCellType6.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType6.Items = New String() {"before 01/04/1999", "after 01/04/1999"}
        Me.sprHP_Sheet1.Rows.Get(21).CellType = ComboBoxCellType6
        Me.sprHP_Sheet1.Rows.Get(21).Height = 21.0!
        NumberCellType51.DecimalPlaces = 0
        NumberCellType51.MaximumValue = 99999999999999.0R
        NumberCellType51.MinimumValue = -99999999999999.0R
        Me.sprHP_Sheet1.Rows.Get(22).CellType = NumberCellType51
        Me.sprHP_Sheet1.Rows.Get(22).Height = 21.0!
        Me.sprHP_Sheet1.Rows.Get(23).Height = 21.0!
        PercentCellType7.DecimalPlaces = 2
        PercentCellType7.MaximumValue = 100
        PercentCellType7.MinimumValue = 0
        Me.sprHP_Sheet1.Rows.Get(24).CellType = PercentCellType7
        Me.sprHP_Sheet1.Rows.Get(24).Height = 21.0!
        Me.sprHP_Sheet1.Rows.Get(25).CellType = TextCellType55
        Me.sprHP_Sheet1.Rows.Get(25).Height = 21.0!
        DateTimeCellType41.Calendar = CType(resources.GetObject("DateTimeCellType41.Calendar"), System.Globalization.Calendar)
        DateTimeCellType41.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType41.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType41.DateDefault = New Date(2014, 4, 23, 15, 7, 46, 0)
        DateTimeCellType41.DateTimeFormat = FarPoint.Win.Spread.CellType.DateTimeFormat.UserDefined
        DateTimeCellType41.TimeDefault = New Date(2014, 4, 23, 15, 7, 46, 0)
        DateTimeCellType41.UserDefinedFormat = "dd/MM/yyyy"
        Me.sprHP_Sheet1.Rows.Get(26).CellType = DateTimeCellType41
        Me.sprHP_Sheet1.Rows.Get(26).Height = 36.0!
        Me.sprHP_Sheet1.Rows.Get(27).Height = 29.0!
        NumberCellType52.DecimalPlaces = 0
        NumberCellType52.MaximumValue = 99999999999999.0R
        NumberCellType52.MinimumValue = -99999999999999.0R
        NumberCellType52.NegativeFormat = FarPoint.Win.Spread.CellType.NegativeFormat.Parentheses
        NumberCellType52.ShowSeparator = True
        Me.sprHP_Sheet1.Rows.Get(28).CellType = NumberCellType52
        Me.sprHP_Sheet1.Rows.Get(29).CellType = CheckBoxCellType3
        ButtonCellType3.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType3.Text = "Details"
        Me.sprHP_Sheet1.Rows.Get(31).CellType = ButtonCellType3
        TextCellType56.MaxLength = 8
        Me.sprHP_Sheet1.Rows.Get(33).CellType = TextCellType56
        ComboBoxCellType7.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType7.Items = New String() {"Self", "Minor", "Spouse", "Others", "Deemed Ownwer"}
        Me.sprHP_Sheet1.Rows.Get(34).CellType = ComboBoxCellType7
        Me.sprHP_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprHP_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprHP_Sheet1.StartingColumnNumber = 0
        Me.sprHP_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprHP.SetViewportLeftColumn(0, 0, 1)
        Me.sprHP.SetActiveViewport(0, 0, -1)
        '
        'Panel2
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Panel2, "")
        Me.Panel2.Controls.Add(Me.lblNewTaxRegime)
        Me.Panel2.Controls.Add(Me.txtNewTaxRegime)
        Me.Panel2.Controls.Add(Me.picNext)
        Me.Panel2.Controls.Add(Me.grbCrtl)
        Me.Panel2.Controls.Add(Me.TStButom)
        Me.Panel2.Controls.Add(Me.btnCompute)
        Me.Panel2.Controls.Add(Me.btnOtherDetails)
        Me.Panel2.Controls.Add(Me.txtHPIncome)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 826)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Panel2, True)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1355, 52)
        Me.Panel2.TabIndex = 28
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Panel2, "")
        '
        'lblNewTaxRegime
        '
        Me.lblNewTaxRegime.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.lblNewTaxRegime, "")
        Me.lblNewTaxRegime.Location = New System.Drawing.Point(680, 7)
        Me.lblNewTaxRegime.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.lblNewTaxRegime, True)
        Me.lblNewTaxRegime.Name = "lblNewTaxRegime"
        Me.lblNewTaxRegime.Size = New System.Drawing.Size(131, 17)
        Me.lblNewTaxRegime.TabIndex = 70
        Me.lblNewTaxRegime.Text = "Income u/s 115BAC"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.lblNewTaxRegime, "")
        Me.lblNewTaxRegime.Visible = False
        '
        'txtNewTaxRegime
        '
        Me.txtNewTaxRegime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtNewTaxRegime, "TextChanged")
        Me.txtNewTaxRegime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNewTaxRegime.Location = New System.Drawing.Point(825, 6)
        Me.txtNewTaxRegime.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtNewTaxRegime, True)
        Me.txtNewTaxRegime.Name = "txtNewTaxRegime"
        Me.txtNewTaxRegime.ReadOnly = True
        Me.txtNewTaxRegime.Size = New System.Drawing.Size(109, 24)
        Me.txtNewTaxRegime.TabIndex = 69
        Me.txtNewTaxRegime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtNewTaxRegime, "Income u/s 115BC (New Tax Regime)")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtNewTaxRegime, "Text")
        '
        'picNext
        '
        Me.picNext.BackgroundImage = My.Resources.Resources._Next
        Me.picNext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.picNext, "")
        Me.picNext.Location = New System.Drawing.Point(5, 5)
        Me.picNext.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.picNext, True)
        Me.picNext.Name = "picNext"
        Me.picNext.Size = New System.Drawing.Size(44, 37)
        Me.picNext.TabIndex = 64
        Me.picNext.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picNext, "Click here for Income head menu")
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.picNext, "")
        '
        'grbCrtl
        '
        Me.grbCrtl.BackColor = System.Drawing.Color.Transparent
        Me.grbCrtl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.grbCrtl, "")
        Me.grbCrtl.Controls.Add(Me.Label35)
        Me.grbCrtl.Controls.Add(Me.Label34)
        Me.grbCrtl.Controls.Add(Me.Label33)
        Me.grbCrtl.Controls.Add(Me.Label32)
        Me.grbCrtl.Controls.Add(Me.Label31)
        Me.grbCrtl.Controls.Add(Me.Label30)
        Me.grbCrtl.Controls.Add(Me.Label28)
        Me.grbCrtl.Controls.Add(Me.btnSalary)
        Me.grbCrtl.Controls.Add(Me.btnHP)
        Me.grbCrtl.Controls.Add(Me.btnBusiness)
        Me.grbCrtl.Controls.Add(Me.btnCG)
        Me.grbCrtl.Controls.Add(Me.btnTaxDetails)
        Me.grbCrtl.Controls.Add(Me.btnDeduction)
        Me.grbCrtl.Controls.Add(Me.btnOS)
        Me.grbCrtl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbCrtl.Location = New System.Drawing.Point(55, -5)
        Me.grbCrtl.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.grbCrtl, True)
        Me.grbCrtl.Name = "grbCrtl"
        Me.grbCrtl.Padding = New System.Windows.Forms.Padding(4)
        Me.grbCrtl.Size = New System.Drawing.Size(15, 50)
        Me.grbCrtl.TabIndex = 51
        Me.grbCrtl.TabStop = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.grbCrtl, "")
        Me.grbCrtl.Visible = False
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label35, "")
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(596, 23)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label35, True)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(100, 18)
        Me.Label35.TabIndex = 315
        Me.Label35.Text = "Capital Gain"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label35, "")
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label34, "")
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(955, 25)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label34, True)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(84, 18)
        Me.Label34.TabIndex = 314
        Me.Label34.Text = "Deduction"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label34, "")
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label33, "")
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(772, 23)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label33, True)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(109, 18)
        Me.Label33.TabIndex = 313
        Me.Label33.Text = "Other Source"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label33, "")
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label32, "")
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(1116, 25)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label32, True)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(83, 18)
        Me.Label32.TabIndex = 312
        Me.Label32.Text = "Tax Detail"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label32, "")
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label31, "")
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(389, 23)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label31, True)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(137, 18)
        Me.Label31.TabIndex = 311
        Me.Label31.Text = "Business Income"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label31, "")
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label30, "")
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(193, 23)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label30, True)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(126, 18)
        Me.Label30.TabIndex = 310
        Me.Label30.Text = "House Property"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label30, "")
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label28, "")
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(75, 23)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label28, True)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(55, 18)
        Me.Label28.TabIndex = 309
        Me.Label28.Text = "Salary"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label28, "")
        '
        'btnSalary
        '
        Me.btnSalary.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnSalary, "")
        Me.btnSalary.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalary.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalary.Location = New System.Drawing.Point(24, 18)
        Me.btnSalary.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnSalary, True)
        Me.btnSalary.Name = "btnSalary"
        Me.btnSalary.Size = New System.Drawing.Size(47, 27)
        Me.btnSalary.TabIndex = 32
        Me.btnSalary.Text = "F6"
        Me.btnSalary.UseVisualStyleBackColor = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnSalary, "")
        '
        'btnHP
        '
        Me.btnHP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnHP, "")
        Me.btnHP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHP.Location = New System.Drawing.Point(144, 18)
        Me.btnHP.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnHP, True)
        Me.btnHP.Name = "btnHP"
        Me.btnHP.Size = New System.Drawing.Size(47, 27)
        Me.btnHP.TabIndex = 31
        Me.btnHP.Text = "F7"
        Me.btnHP.UseVisualStyleBackColor = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnHP, "")
        '
        'btnBusiness
        '
        Me.btnBusiness.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnBusiness, "")
        Me.btnBusiness.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBusiness.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBusiness.Location = New System.Drawing.Point(337, 18)
        Me.btnBusiness.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnBusiness, True)
        Me.btnBusiness.Name = "btnBusiness"
        Me.btnBusiness.Size = New System.Drawing.Size(47, 27)
        Me.btnBusiness.TabIndex = 30
        Me.btnBusiness.Text = "F8"
        Me.btnBusiness.UseVisualStyleBackColor = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnBusiness, "")
        '
        'btnCG
        '
        Me.btnCG.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnCG, "")
        Me.btnCG.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCG.Location = New System.Drawing.Point(548, 18)
        Me.btnCG.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnCG, True)
        Me.btnCG.Name = "btnCG"
        Me.btnCG.Size = New System.Drawing.Size(47, 27)
        Me.btnCG.TabIndex = 29
        Me.btnCG.Text = "F9"
        Me.btnCG.UseVisualStyleBackColor = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnCG, "")
        '
        'btnTaxDetails
        '
        Me.btnTaxDetails.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnTaxDetails, "")
        Me.btnTaxDetails.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTaxDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTaxDetails.Location = New System.Drawing.Point(1056, 18)
        Me.btnTaxDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnTaxDetails, True)
        Me.btnTaxDetails.Name = "btnTaxDetails"
        Me.btnTaxDetails.Size = New System.Drawing.Size(55, 30)
        Me.btnTaxDetails.TabIndex = 28
        Me.btnTaxDetails.Text = "F12"
        Me.btnTaxDetails.UseVisualStyleBackColor = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnTaxDetails, "")
        '
        'btnDeduction
        '
        Me.btnDeduction.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnDeduction, "")
        Me.btnDeduction.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeduction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeduction.Location = New System.Drawing.Point(897, 18)
        Me.btnDeduction.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnDeduction, True)
        Me.btnDeduction.Name = "btnDeduction"
        Me.btnDeduction.Size = New System.Drawing.Size(53, 27)
        Me.btnDeduction.TabIndex = 27
        Me.btnDeduction.Text = "F11"
        Me.btnDeduction.UseVisualStyleBackColor = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnDeduction, "")
        '
        'btnOS
        '
        Me.btnOS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnOS, "")
        Me.btnOS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOS.Location = New System.Drawing.Point(716, 18)
        Me.btnOS.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnOS, True)
        Me.btnOS.Name = "btnOS"
        Me.btnOS.Size = New System.Drawing.Size(47, 27)
        Me.btnOS.TabIndex = 26
        Me.btnOS.Text = "F10"
        Me.btnOS.UseVisualStyleBackColor = False
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnOS, "")
        '
        'TStButom
        '
        Me.TStButom.AutoSize = False
        Me.TStButom.BackColor = System.Drawing.Color.Transparent
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.TStButom, "")
        Me.TStButom.Dock = System.Windows.Forms.DockStyle.None
        Me.TStButom.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TStButom.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.TStButom.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TsbTDS, Me.TsbComputation, Me.TsbReturn, Me.TsbBack, Me.TsbNext, Me.TsbHome})
        Me.TStButom.Location = New System.Drawing.Point(967, 5)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.TStButom, True)
        Me.TStButom.Name = "TStButom"
        Me.TStButom.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.TStButom.Size = New System.Drawing.Size(320, 43)
        Me.TStButom.TabIndex = 47
        Me.TStButom.Text = "ToolStrip1"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.TStButom, "")
        '
        'TsbTDS
        '
        Me.TsbTDS.AutoSize = False
        Me.TsbTDS.BackgroundImage = My.Resources.Resources.TDS
        Me.TsbTDS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TsbTDS.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbTDS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbTDS.Name = "TsbTDS"
        Me.TsbTDS.Size = New System.Drawing.Size(37, 32)
        Me.TsbTDS.Text = "&Print"
        Me.TsbTDS.ToolTipText = "TDS/TCS Details"
        '
        'TsbComputation
        '
        Me.TsbComputation.AutoSize = False
        Me.TsbComputation.BackgroundImage = My.Resources.Resources.Computation
        Me.TsbComputation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TsbComputation.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbComputation.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbComputation.Name = "TsbComputation"
        Me.TsbComputation.Size = New System.Drawing.Size(37, 32)
        Me.TsbComputation.Text = "&Computation"
        Me.TsbComputation.ToolTipText = "Statement of Income"
        '
        'TsbReturn
        '
        Me.TsbReturn.AutoSize = False
        Me.TsbReturn.BackgroundImage = My.Resources.Resources._Return
        Me.TsbReturn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TsbReturn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbReturn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbReturn.Name = "TsbReturn"
        Me.TsbReturn.Size = New System.Drawing.Size(37, 32)
        Me.TsbReturn.Text = "&Return"
        Me.TsbReturn.ToolTipText = "ITR- Return"
        '
        'TsbBack
        '
        Me.TsbBack.AutoSize = False
        Me.TsbBack.BackgroundImage = My.Resources.Resources.Back
        Me.TsbBack.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TsbBack.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbBack.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbBack.Name = "TsbBack"
        Me.TsbBack.Size = New System.Drawing.Size(37, 32)
        Me.TsbBack.Text = "&Back"
        Me.TsbBack.ToolTipText = "Back To Income Head Selection  Back (Alt + <--)"
        '
        'TsbNext
        '
        Me.TsbNext.AutoSize = False
        Me.TsbNext.BackgroundImage = My.Resources.Resources._Next
        Me.TsbNext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TsbNext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbNext.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbNext.Name = "TsbNext"
        Me.TsbNext.Size = New System.Drawing.Size(37, 32)
        Me.TsbNext.Text = "&Next"
        Me.TsbNext.ToolTipText = "GoTo next Income Head Selected Or Deductions Details  Next (Alt + -->)"
        '
        'TsbHome
        '
        Me.TsbHome.AutoSize = False
        Me.TsbHome.BackgroundImage = My.Resources.Resources.Home
        Me.TsbHome.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TsbHome.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbHome.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbHome.Name = "TsbHome"
        Me.TsbHome.Size = New System.Drawing.Size(37, 32)
        Me.TsbHome.Text = "&Close"
        Me.TsbHome.ToolTipText = "Exit the Assessee's Computation Home (F5)"
        '
        'btnCompute
        '
        Me.btnCompute.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnCompute, "")
        Me.btnCompute.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCompute.Location = New System.Drawing.Point(240, 5)
        Me.btnCompute.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnCompute, True)
        Me.btnCompute.Name = "btnCompute"
        Me.btnCompute.Size = New System.Drawing.Size(172, 28)
        Me.btnCompute.TabIndex = 30
        Me.btnCompute.Text = "&House Property Income"
        Me.ToolTip1.SetToolTip(Me.btnCompute, "Calculate Total House Property")
        Me.btnCompute.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnCompute, "")
        '
        'btnOtherDetails
        '
        Me.btnOtherDetails.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.btnOtherDetails, "")
        Me.btnOtherDetails.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOtherDetails.Location = New System.Drawing.Point(65, 5)
        Me.btnOtherDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.btnOtherDetails, True)
        Me.btnOtherDetails.Name = "btnOtherDetails"
        Me.btnOtherDetails.Size = New System.Drawing.Size(172, 28)
        Me.btnOtherDetails.TabIndex = 3
        Me.btnOtherDetails.Text = "&Other Details>>"
        Me.btnOtherDetails.UseVisualStyleBackColor = True
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.btnOtherDetails, "")
        '
        'txtHPIncome
        '
        Me.txtHPIncome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.txtHPIncome, "TextChanged")
        Me.txtHPIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHPIncome.Location = New System.Drawing.Point(416, 7)
        Me.txtHPIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.txtHPIncome, True)
        Me.txtHPIncome.Name = "txtHPIncome"
        Me.txtHPIncome.ReadOnly = True
        Me.txtHPIncome.Size = New System.Drawing.Size(163, 23)
        Me.txtHPIncome.TabIndex = 29
        Me.txtHPIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.txtHPIncome, "Text")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.Label1, "")
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(32, 9)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.Label1, True)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(375, 17)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Number of Residential/Commercial &Property owned"
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.Label1, "")
        '
        'cboNoOfProperty
        '
        Me.FormChangedComponent1.SetChangeEventToMonitor(Me.cboNoOfProperty, "SelectedValueChanged")
        Me.cboNoOfProperty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNoOfProperty.FormattingEnabled = True
        Me.cboNoOfProperty.Location = New System.Drawing.Point(432, 5)
        Me.cboNoOfProperty.Margin = New System.Windows.Forms.Padding(4)
        Me.FormChangedComponent1.SetMonitorForChanges(Me.cboNoOfProperty, True)
        Me.cboNoOfProperty.Name = "cboNoOfProperty"
        Me.cboNoOfProperty.Size = New System.Drawing.Size(88, 24)
        Me.cboNoOfProperty.TabIndex = 1
        Me.FormChangedComponent1.SetValueNameToMonitor(Me.cboNoOfProperty, "SelectedValue")
        '
        'frmHouseProperty
        '
        Me.ToolTip1.IsBalloon = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1355, 878)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmHouseProperty"
        Me.Text = "House Property"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.grbTenant.ResumeLayout(False)
        Me.grbTenant.PerformLayout()
        CType(Me.sprTenant, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.sprTenant_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.sprCoOwner, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCoOwner_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbBorrowdCapital.ResumeLayout(False)
        CType(Me.sprIntBorrowCap, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprIntBorrowCap_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.picPreviousData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprHP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DelMnu.ResumeLayout(False)
        CType(Me.sprHP_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.picNext, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbCrtl.ResumeLayout(False)
        Me.grbCrtl.PerformLayout()
        Me.TStButom.ResumeLayout(False)
        Me.TStButom.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
